/*
 * Fills the capital-gains schedule of a Word template, held in a Syncfusion DocIO WordDocument,
 * from the form's FarPoint Spread sheets and text boxes. WordCG works down the schedule in order.
 * It sums per-row amounts across the columns of the two land sheets. It copies single cells of the
 * short-term and long-term summary sheets into named bookmarks. It copies each detail sheet, row
 * by row, into tables of the document's first section that it finds by fixed index. All text gets
 * the caller's WCharacterFormat, and bookmark values go through the caller's BookmarksNavigator,
 * so both must belong to the same document. Nothing here saves or converts the document.
 */
using FarPoint.Win.Spread.CellType;
using System.Xml.XPath;
using System.Data.SqlClient;
using Microsoft.Office.Interop;
using Microsoft.VisualBasic;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO.DLS.Drawing;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using System.Windows.Forms;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        #region "Word Generation"
        /// <summary>
        /// Writes every value in one pass and returns nothing. The three parameters are passed by
        /// ref but never reassigned here, so the caller's objects are used and changed in place.
        /// Each bookmark write is a MoveToBookmark followed by InsertText, and the two calls must
        /// stay together, because InsertText writes at whichever bookmark the navigator last moved
        /// to. The cell, row and table indexes below are fixed, so they must be kept in step with
        /// the sheet layouts and with the template.
        /// </summary>
        private void WordCG(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // iCols walks sheet columns in the two summing loops, and iRws walks sheet rows in the
            // table loops. Every loop reuses these two variables in turn.
            int iCols, iRws;
            // iCols1 holds the Word table row for the current sheet row. Each loop sets it to iRws
            // plus the number of rows that sit above that table's first data row.
            int iCols1;
            // For Schedule CG
            // Short Term Capital Assets in Land
            double SchCGA1a1 = 0d;
            // Like the total above it, each running total starts at zero. A printed row whose
            // cells are all blank or non-numeric therefore shows 0.
            double SchCGA1a2 = 0d;
            double SchCGA1a3 = 0d;
            double SchCGA1b1 = 0d;
            double SchCGA1b2 = 0d;
            double SchCGA1b3 = 0d;
            double SchCGA1b4 = 0d;
            double SchCGA1c = 0d;
            double SchCGA1d = 0d;
            double SchCGA1e = 0d;
            // Columns 0 to 3 of the land sheet are not summed; each printed total adds columns 4
            // through ColumnCount - 1 of one row. For example, with ColumnCount 7 and row 2
            // holding "1000", "" and "250.5" in columns 4 to 6, SchCGA1a1 ends at 1250.5. With
            // four columns or fewer the loop does not run, and every total stays 0.
            for (iCols = 4; iCols <= sprSTCGLand_Sheet1.ColumnCount - 1; iCols++)
            {
                // Conversion.Val reads the leading numeric part of the cell text and gives 0 for
                // empty or non-numeric text. Blank cells therefore add nothing and do not stop the
                // sum.
                SchCGA1a1 = SchCGA1a1 + Conversion.Val(sprSTCGLand_Sheet1.Cells[2, iCols].Text);
                SchCGA1a2 = SchCGA1a2 + Conversion.Val(sprSTCGLand_Sheet1.Cells[3, iCols].Text);
                SchCGA1a3 = SchCGA1a3 + Conversion.Val(sprSTCGLand_Sheet1.Cells[4, iCols].Text);
                // Rows 0, 1 and 5 of this sheet are not summed. Row 4 feeds the last a-group
                // total, and row 6 feeds the first b-group total.
                SchCGA1b1 = SchCGA1b1 + Conversion.Val(sprSTCGLand_Sheet1.Cells[6, iCols].Text);
                SchCGA1b2 = SchCGA1b2 + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, iCols].Text);
                SchCGA1b3 = SchCGA1b3 + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, iCols].Text);
                SchCGA1b4 = SchCGA1b4 + Conversion.Val(sprSTCGLand_Sheet1.Cells[9, iCols].Text);
                SchCGA1c = SchCGA1c + Conversion.Val(sprSTCGLand_Sheet1.Cells[10, iCols].Text);
                SchCGA1d = SchCGA1d + Conversion.Val(sprSTCGLand_Sheet1.Cells[11, iCols].Text);
                // Row 12 is the last row summed here. The long-term land sheet further down reads
                // one row further, because it has an extra row at 7.
                SchCGA1e = SchCGA1e + Conversion.Val(sprSTCGLand_Sheet1.Cells[12, iCols].Text);
            }

            // Each total is printed with double.ToString, which uses the current culture's decimal
            // separator and adds no thousands separators. So 1250.5 prints as "1250.5" where the
            // separator is a point, and a whole total such as 3000 prints as "3000" with no
            // decimals.
            bookmarkNavigator.MoveToBookmark("SchCGA1a1");
            // InsertText returns the inserted text range, and ApplyCharacterFormat gives that
            // range the caller's format. Every value in the schedule therefore shares one look.
            bookmarkNavigator.InsertText(SchCGA1a1.ToString()).ApplyCharacterFormat(characterformat);


            bookmarkNavigator.MoveToBookmark("SchCGA1a2");
            bookmarkNavigator.InsertText(SchCGA1a2.ToString()).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGA1a3");
            bookmarkNavigator.InsertText(SchCGA1a3.ToString()).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGA1b1");
            bookmarkNavigator.InsertText(SchCGA1b1.ToString()).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGA1b2");
            bookmarkNavigator.InsertText(SchCGA1b2.ToString()).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGA1b3");
            bookmarkNavigator.InsertText(SchCGA1b3.ToString()).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGA1b4");
            bookmarkNavigator.InsertText(SchCGA1b4.ToString()).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGA1c");
            bookmarkNavigator.InsertText(SchCGA1c.ToString()).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGA1d");
            bookmarkNavigator.InsertText(SchCGA1d.ToString()).ApplyCharacterFormat(characterformat);

            // SchCGA1e is the last summed short-term value. From here on, values are copied from
            // sheet or text-box text rather than added up.
            bookmarkNavigator.MoveToBookmark("SchCGA1e");
            bookmarkNavigator.InsertText(SchCGA1e.ToString()).ApplyCharacterFormat(characterformat);


            // Short Term Capital Assets Buyer Detail
            for (iRws = 0; iRws <= sprSTCGBuyer_Sheet1.NonEmptyRowCount - 1; iRws++)
            {
                // Table 13 has one row above its data, so sheet row 0 goes to table row 1, sheet
                // row 1 to table row 2, and so on. The loop runs once for each of the sheet's
                // first NonEmptyRowCount rows. When that count is 0, nothing is written and the
                // table stays as the template has it.
                iCols1 = iRws + 1;
                // The table is found by its position among the first section's tables. Adding or
                // removing a table earlier in the template shifts this index and every later one
                // in the method. AddRow only adds rows, so it does not move them.
                IWTable table2 = document.Sections[0].Tables[13];
                // A row is added for every sheet row except the last, so the code expects the
                // template table to hold one data row already. For 3 buyer rows this makes two
                // AddRow calls and fills table rows 1 to 3.
                if (iRws < sprSTCGBuyer_Sheet1.NonEmptyRowCount - 1)
                {
                    table2.AddRow();
                }
                // Column 0 gets a 1-based serial number built from iRws. Sheet column 0 of the
                // buyer sheet is not read here.
                table2[iCols1, 0].AddParagraph().AppendText(Conversions.ToString(iRws + 1)).ApplyCharacterFormat(characterformat);
                // AddParagraph appends a new paragraph to the cell. The text therefore follows
                // whatever the template cell already holds instead of replacing it.
                table2[iCols1, 1].AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[iRws, 1].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 2].AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[iRws, 2].Text).ApplyCharacterFormat(characterformat);
                // Sheet column 3 is skipped. Sheet columns 1 and 2 land in table columns 1 and 2,
                // and sheet columns 4 to 8 then fill table columns 3 to 7.
                table2[iCols1, 3].AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[iRws, 4].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 4].AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[iRws, 5].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 5].AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[iRws, 6].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 6].AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[iRws, 7].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 7].AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[iRws, 8].Text).ApplyCharacterFormat(characterformat);
            }

            // Short Term Capital Assets Other then Deemed CG
            bookmarkNavigator.MoveToBookmark("SchCG2a");
            // Short-term summary values come from column 4 of fixed sheet rows and are copied
            // exactly as the cells display them, without Val. A blank cell leaves its bookmark
            // empty, and any formatting in the cell text is kept.
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterformat);

            // Sheet rows 0 and 2 are not written. Row 1 fills SchCG2a, and the b-group reads rows
            // 3 to 6.
            bookmarkNavigator.MoveToBookmark("SchCG2b1");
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

            // This name has a different prefix from its neighbours (SchCGA2e after SchCG2d). Each
            // name must be kept exactly as the template spells it, or the value goes nowhere
            // useful.
            bookmarkNavigator.MoveToBookmark("SchCGA2e");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);

            // Row 10 is not written. Rows 11 and 12 fill the two A3 bookmarks.
            bookmarkNavigator.MoveToBookmark("SchCGA3a");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGA3b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);

            // Rows 13 and 14 are not written. The A4 group reads rows 15 to 19, skips row 20, and
            // then reads rows 21 to 27.
            bookmarkNavigator.MoveToBookmark("SchCG4a1a");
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

            // Rows 28 and 29 are not written. The A5 group reads rows 30 to 34 and 36 to 42,
            // skipping row 35.
            bookmarkNavigator.MoveToBookmark("SchCGA5a1a");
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

            // Row 43 holds a choice that ticks one of three bookmarks by inserting "v".
            // Operators.CompareString with false as its third argument compares binary text and
            // returns 0 on an exact match. Only "Yes", "No" or "NA" in exactly that case tick a
            // box; "yes", "N/A" or a blank cell leave all three empty.
            if (Operators.CompareString(sprSTCG_Sheet1.Cells[43, 4].Text, "Yes", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchCGA6aYes");
                // Only the matched bookmark gets text, so the other two keep whatever the template
                // has there.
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

            // ST Capital Gain claim deduction table
            for (iRws = 0; iRws <= sprSTCG1_Sheet1.NonEmptyRowCount - 1; iRws++)
            {
                // This loop follows the same add-a-row pattern as the buyer table. Table 15 has
                // two rows above its data, so sheet row 0 lands in table row 2, and 3 sheet rows
                // fill table rows 2 to 4.
                iCols1 = iRws + 2;
                IWTable table2 = document.Sections[0].Tables[15];
                if (iRws < sprSTCG1_Sheet1.NonEmptyRowCount - 1)
                {
                    table2.AddRow();
                }
                table2[iCols1, 0].AddParagraph().AppendText(Conversions.ToString(iRws + 1)).ApplyCharacterFormat(characterformat);
                // Sheet columns 0 to 4 map one-to-one onto table columns 1 to 5, after the serial
                // number in column 0.
                table2[iCols1, 1].AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[iRws, 0].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 2].AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[iRws, 1].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 3].AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[iRws, 2].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 4].AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[iRws, 3].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 5].AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[iRws, 4].Text).ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("SchCG6b");
            // Row 44 is not written. Rows 45 and 46 fill the two bookmarks that follow the
            // deduction table.
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[45, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGA6TotAmt");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[46, 4].Text).ApplyCharacterFormat(characterformat);


            bookmarkNavigator.MoveToBookmark("SchCGA7");
            // Rows 47 to 50 fill the A7 bookmarks. They are the last cells read from the
            // short-term summary sheet.
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[47, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGA7a");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[48, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGA7b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[49, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGA7c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[50, 4].Text).ApplyCharacterFormat(characterformat);

            // ST Capital Gain set off next table
            for (iRws = 0; iRws <= sprSTCG2_Sheet1.NonEmptyRowCount - 1; iRws++)
            {
                // Table 17 has three rows above its data, so sheet row 0 goes to table row 3.
                iCols1 = iRws + 3;
                IWTable table2 = document.Sections[0].Tables[17];
                if (iRws < sprSTCG2_Sheet1.NonEmptyRowCount - 1)
                {
                    table2.AddRow();
                }
                table2[iCols1, 0].AddParagraph().AppendText(Conversions.ToString(iRws + 1)).ApplyCharacterFormat(characterformat);
                // Sheet column 3 is skipped. Sheet columns 0 to 2 fill table columns 1 to 3, and
                // sheet columns 4 to 9 fill table columns 4 to 9.
                table2[iCols1, 1].AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[iRws, 0].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 2].AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[iRws, 1].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 3].AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[iRws, 2].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 4].AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[iRws, 4].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 5].AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[iRws, 5].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 6].AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[iRws, 6].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 7].AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[iRws, 7].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 8].AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[iRws, 8].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 9].AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[iRws, 9].Text).ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("SchCGA9");
            // The short-term total is taken from a text box on the form, not from the sheets. It
            // shows whatever that box holds when this method runs.
            bookmarkNavigator.InsertText(txtTotalCGSTCG.Text).ApplyCharacterFormat(characterformat);


            // Long Term CG
            double SchCGB1a1 = 0d;
            // Together with SchCGB1a1 above, these make eleven long-term land totals, one more
            // than the short-term set, because this sheet has an extra row.
            double SchCGB1a2 = 0d;
            double SchCGB1a3 = 0d;
            double SchCGB1b1 = 0d;
            double SchCGB1b2 = 0d;
            double SchCGB1b3 = 0d;
            double SchCGB1b4 = 0d;
            double SchCGB1b12 = 0d;
            double SchCGB1c = 0d;
            double SchCGB1d = 0d;
            double SchCGB1e = 0d;
            // These totals are summed like the short-term land sheet: columns 4 to ColumnCount - 1
            // of each printed row, with Val turning blank text into 0. Rows 0, 1 and 5 are not
            // summed.
            for (iCols = 4; iCols <= sprLTCGLand_Sheet1.ColumnCount - 1; iCols++)
            {
                SchCGB1a1 = SchCGB1a1 + Conversion.Val(sprLTCGLand_Sheet1.Cells[2, iCols].Text);
                SchCGB1a2 = SchCGB1a2 + Conversion.Val(sprLTCGLand_Sheet1.Cells[3, iCols].Text);
                SchCGB1a3 = SchCGB1a3 + Conversion.Val(sprLTCGLand_Sheet1.Cells[4, iCols].Text);
                SchCGB1b1 = SchCGB1b1 + Conversion.Val(sprLTCGLand_Sheet1.Cells[6, iCols].Text);
                // Row 7 feeds SchCGB1b12. Rows 8 to 13 therefore sit one row lower than their
                // short-term counterparts; for example, b2 is row 8 here but row 7 in the
                // short-term sheet.
                SchCGB1b12 = SchCGB1b12 + Conversion.Val(sprLTCGLand_Sheet1.Cells[7, iCols].Text);
                SchCGB1b2 = SchCGB1b2 + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, iCols].Text);
                SchCGB1b3 = SchCGB1b3 + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, iCols].Text);
                SchCGB1b4 = SchCGB1b4 + Conversion.Val(sprLTCGLand_Sheet1.Cells[10, iCols].Text);
                SchCGB1c = SchCGB1c + Conversion.Val(sprLTCGLand_Sheet1.Cells[11, iCols].Text);
                SchCGB1d = SchCGB1d + Conversion.Val(sprLTCGLand_Sheet1.Cells[12, iCols].Text);
                SchCGB1e = SchCGB1e + Conversion.Val(sprLTCGLand_Sheet1.Cells[13, iCols].Text);
            }

            bookmarkNavigator.MoveToBookmark("SchCGB1a1");
            bookmarkNavigator.InsertText(SchCGB1a1.ToString()).ApplyCharacterFormat(characterformat);


            bookmarkNavigator.MoveToBookmark("SchCGB1a2");
            bookmarkNavigator.InsertText(SchCGB1a2.ToString()).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGB1a3");
            bookmarkNavigator.InsertText(SchCGB1a3.ToString()).ApplyCharacterFormat(characterformat);

            // SchCGB1b12 is written before SchCGB1b1. Each write moves to its own bookmark first,
            // so this order does not change where the text lands.
            bookmarkNavigator.MoveToBookmark("SchCGB1b12");
            bookmarkNavigator.InsertText(SchCGB1b12.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1b1");
            bookmarkNavigator.InsertText(SchCGB1b1.ToString()).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGB1b2");
            bookmarkNavigator.InsertText(SchCGB1b2.ToString()).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGB1b3");
            bookmarkNavigator.InsertText(SchCGB1b3.ToString()).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGB1b4");
            bookmarkNavigator.InsertText(SchCGB1b4.ToString()).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGB1c");
            bookmarkNavigator.InsertText(SchCGB1c.ToString()).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGB1d");
            bookmarkNavigator.InsertText(SchCGB1d.ToString()).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGB1e");
            bookmarkNavigator.InsertText(SchCGB1e.ToString()).ApplyCharacterFormat(characterformat);



            // For Buyer Details 
            for (iRws = 0; iRws <= sprLTCGBuyer_Sheet1.NonEmptyRowCount - 1; iRws++)
            {
                // Table 19 has one row above its data, like table 13. Here, however, sheet columns
                // 1 to 8 map straight onto table columns 1 to 8, with no column skipped.
                iCols1 = iRws + 1;
                IWTable table2 = document.Sections[0].Tables[19];
                if (iRws < sprLTCGBuyer_Sheet1.NonEmptyRowCount - 1)
                {
                    table2.AddRow();
                }
                table2[iCols1, 0].AddParagraph().AppendText(Conversions.ToString(iRws + 1)).ApplyCharacterFormat(characterformat);
                table2[iCols1, 1].AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[iRws, 1].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 2].AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[iRws, 2].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 3].AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[iRws, 3].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 4].AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[iRws, 4].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 5].AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[iRws, 5].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 6].AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[iRws, 6].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 7].AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[iRws, 7].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 8].AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[iRws, 8].Text).ApplyCharacterFormat(characterformat);
            }


            bookmarkNavigator.MoveToBookmark("SchCGB2a");
            // Long-term summary values are copied as displayed text from column 4, like the
            // short-term sheet. Row 2 is not written.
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

            // Rows 10 and 12 are not written. Row 11 fills SchCGB3a, and rows 13 to 19 fill the
            // rest of the B3 group.
            bookmarkNavigator.MoveToBookmark("SchCGB3a");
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

            // Computation of LTCG

            bookmarkNavigator.MoveToBookmark("SchCGB4D");
            // Rows 20 to 30 and row 32 are not written. Rows 31, 33 and 34 fill the B4 bookmarks,
            // whose names mix SchCGB4 and SchCG4 and must match the template as spelled.
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[31, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCG4E");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[33, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCG4F");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[34, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGB5a");
            // Row 35 is not written. Rows 36 to 38 fill the three B5 bookmarks.
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[36, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB5b");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[37, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB5c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[38, 4].Text).ApplyCharacterFormat(characterformat);



            bookmarkNavigator.MoveToBookmark("SchCGB6a1a");
            // The B6 group reads rows 41 to 45 and 47 to 53. Rows 39, 40 and 46 are not written.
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




            bookmarkNavigator.MoveToBookmark("SchCGB7d");
            // Rows 54 to 64 and row 66 are not written. Rows 65, 67 and 68 fill the B7 bookmarks.
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[65, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGB7e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[67, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGB7f");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[68, 4].Text).ApplyCharacterFormat(characterformat);



            bookmarkNavigator.MoveToBookmark("SchCGB8a");
            // Row 69 is not written. Rows 70 to 75 fill the six B8 bookmarks in order.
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



            bookmarkNavigator.MoveToBookmark("SchLTCG9a1a");
            // The 9 group reads rows 78 to 82 and 84 to 90. Rows 76, 77 and 83 are not written.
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

            // Row 91 drives the same exact-match Yes/No/NA tick as row 43 of the short-term sheet.
            // Any other text leaves all three bookmarks empty.
            if (Operators.CompareString(sprLTCG_Sheet1.Cells[91, 4].Text, "Yes", false) == 0)
            {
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
            // These two values come from text boxes and pass through Val and back to text. A blank
            // box therefore prints "0", and "1500.00" prints "1500", unlike the raw sheet text
            // copied elsewhere.
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchLTCGB12b");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchLTCGB11");
            // Row 95 is written here, ahead of rows 93 and 94 below. Each write moves to its own
            // bookmark first, so the order does not matter.
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[95, 4].Text).ApplyCharacterFormat(characterformat);


            for (iRws = 0; iRws <= sprDeduct7_Sheet1.NonEmptyRowCount - 1; iRws++)
            {
                // Table 23 has two rows above its data. Its data starts at column 3, so columns 0
                // to 2 of each data row are not written.
                iCols1 = iRws + 2;
                IWTable table2 = document.Sections[0].Tables[23];
                if (iRws < sprDeduct7_Sheet1.NonEmptyRowCount - 1)
                {
                    table2.AddRow();
                }
                // Column 3 gets the text FormatRoman returns for the 1-based row number, with 2 as
                // its second argument, instead of a plain serial number. Sheet columns 0 to 4 then
                // fill table columns 4 to 8.
                table2[iCols1, 3].AddParagraph().AppendText(FormatRoman(iRws + 1, 2)).ApplyCharacterFormat(characterformat);
                table2[iCols1, 4].AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[iRws, 0].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 5].AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[iRws, 1].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 6].AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[iRws, 2].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 7].AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[iRws, 3].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 8].AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[iRws, 4].Text).ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("SchLTCG10B");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[93, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchLTCG10Totamt");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[94, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchLTCGB11a");
            // Rows 96 to 98 fill the B11 bookmarks; row 95 was written earlier.
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[96, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchLTCGB11a2");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[97, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchLTCGB11b");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[98, 4].Text).ApplyCharacterFormat(characterformat);
            for (iRws = 0; iRws <= sprDeduct8_Sheet1.NonEmptyRowCount - 1; iRws++)
            {
                iCols1 = iRws + 2;
                // Table 25 has two rows above its data and is written from column 2 onward. The
                // FormatRoman label goes in column 2. Sheet columns 0 and 1 go to table columns 3
                // and 4, and sheet columns 4 to 9 go to table columns 6 to 11.
                IWTable table2 = document.Sections[0].Tables[25];
                if (iRws < sprDeduct8_Sheet1.NonEmptyRowCount - 1)
                {
                    table2.AddRow();
                }
                table2[iCols1, 2].AddParagraph().AppendText(FormatRoman(iRws + 1, 2)).ApplyCharacterFormat(characterformat);
                table2[iCols1, 3].AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[iRws, 0].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 4].AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[iRws, 1].Text).ApplyCharacterFormat(characterformat);
                // Sheet columns 2 and 3 share table column 5, joined by one space. For "A" and "B"
                // the cell reads "A B", and two blank cells give a single space.
                table2[iCols1, 5].AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[iRws, 2].Text + " " + sprDeduct8_Sheet1.Cells[iRws, 3].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 6].AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[iRws, 4].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 7].AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[iRws, 5].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 8].AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[iRws, 6].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 9].AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[iRws, 7].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 10].AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[iRws, 8].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 11].AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[iRws, 9].Text).ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("SchLTCGC");
            // The overall total and the two lines after it are copied from text boxes on the form,
            // as they stand.
            bookmarkNavigator.InsertText(txtTotalCG.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGc2");
            bookmarkNavigator.InsertText(txttotVDA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGc3");
            bookmarkNavigator.InsertText(txtCGC3.Text).ApplyCharacterFormat(characterformat);

            // Sch CG 54D next table
            for (iRws = 0; iRws <= sprCGDeduction54_Sheet1.NonEmptyRowCount - 1; iRws++)
            {
                // The 54, 54B and 54F tables share one layout: two rows above the data, a serial
                // number in column 0, and sheet columns 0 to 3 in table columns 1 to 4. Sheet
                // column 4 goes to table column 8, and sheet columns 5 to 7 go to table columns 5
                // to 7.
                iCols1 = iRws + 2;
                IWTable table2 = document.Sections[0].Tables[28];
                if (iRws < sprCGDeduction54_Sheet1.NonEmptyRowCount - 1)
                {
                    table2.AddRow();
                }
                table2[iCols1, 0].AddParagraph().AppendText(Conversions.ToString(iRws + 1)).ApplyCharacterFormat(characterformat);
                table2[iCols1, 1].AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[iRws, 0].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 2].AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[iRws, 1].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 3].AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[iRws, 2].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 4].AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[iRws, 3].Text).ApplyCharacterFormat(characterformat);
                // Column 8 is written before columns 5 to 7. Each call targets its own cell, so
                // the order has no effect on the result.
                table2[iCols1, 8].AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[iRws, 4].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 5].AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[iRws, 5].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 6].AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[iRws, 6].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 7].AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[iRws, 7].Text).ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("SchCGDed54");
            // Each deduction table is followed by its total, which is taken from a form text box
            // rather than summed from the sheet rows written above.
            bookmarkNavigator.InsertText(txtTotalDeduction54.Text).ApplyCharacterFormat(characterformat);

            // Sch CG 54B next table
            for (iRws = 0; iRws <= sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1; iRws++)
            {
                // This loop uses the same layout and column order as table 28, but writes to table
                // 29.
                iCols1 = iRws + 2;
                IWTable table2 = document.Sections[0].Tables[29];
                if (iRws < sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1)
                {
                    table2.AddRow();
                }
                table2[iCols1, 0].AddParagraph().AppendText(Conversions.ToString(iRws + 1)).ApplyCharacterFormat(characterformat);
                table2[iCols1, 1].AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[iRws, 0].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 2].AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[iRws, 1].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 3].AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[iRws, 2].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 4].AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[iRws, 3].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 8].AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[iRws, 4].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 5].AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[iRws, 5].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 6].AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[iRws, 6].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 7].AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[iRws, 7].Text).ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("SchCGDed54B");
            bookmarkNavigator.InsertText(txtTotalDeduction54B.Text).ApplyCharacterFormat(characterformat);

            // Sch CG 54EC next table
            for (iRws = 0; iRws <= sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1; iRws++)
            {
                // Table 30 takes only sheet columns 0 to 3, which go into table columns 1 to 4
                // after the serial number.
                iCols1 = iRws + 2;
                IWTable table2 = document.Sections[0].Tables[30];
                if (iRws < sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1)
                {
                    table2.AddRow();
                }
                table2[iCols1, 0].AddParagraph().AppendText(Conversions.ToString(iRws + 1)).ApplyCharacterFormat(characterformat);
                table2[iCols1, 1].AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[iRws, 0].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 2].AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[iRws, 1].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 3].AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[iRws, 2].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 4].AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[iRws, 3].Text).ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("SchCGDed54EC");
            bookmarkNavigator.InsertText(txtTotalDeduction54EC.Text).ApplyCharacterFormat(characterformat);

            // Sch CG 54F next table
            for (iRws = 0; iRws <= sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1; iRws++)
            {
                // This loop uses the same layout and column order as tables 28 and 29, but writes
                // to table 31.
                iCols1 = iRws + 2;
                IWTable table2 = document.Sections[0].Tables[31];
                if (iRws < sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1)
                {
                    table2.AddRow();
                }
                table2[iCols1, 0].AddParagraph().AppendText(Conversions.ToString(iRws + 1)).ApplyCharacterFormat(characterformat);
                table2[iCols1, 1].AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[iRws, 0].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 2].AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[iRws, 1].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 3].AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[iRws, 2].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 4].AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[iRws, 3].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 8].AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[iRws, 4].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 5].AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[iRws, 5].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 6].AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[iRws, 6].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 7].AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[iRws, 7].Text).ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("SchCGDed54F");
            bookmarkNavigator.InsertText(txtTotalDeduction54F.Text).ApplyCharacterFormat(characterformat);

            // Sch CG 115F B next table
            for (iRws = 0; iRws <= sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1; iRws++)
            {
                // Table 33 has the four-column layout of table 30: a serial number, then sheet
                // columns 0 to 3.
                iCols1 = iRws + 2;
                IWTable table2 = document.Sections[0].Tables[33];
                if (iRws < sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1)
                {
                    table2.AddRow();
                }
                table2[iCols1, 0].AddParagraph().AppendText(Conversions.ToString(iRws + 1)).ApplyCharacterFormat(characterformat);
                table2[iCols1, 1].AddParagraph().AppendText(sprCGDeduction115F_Sheet1.Cells[iRws, 0].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 2].AddParagraph().AppendText(sprCGDeduction115F_Sheet1.Cells[iRws, 1].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 3].AddParagraph().AppendText(sprCGDeduction115F_Sheet1.Cells[iRws, 2].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 4].AddParagraph().AppendText(sprCGDeduction115F_Sheet1.Cells[iRws, 3].Text).ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("SchCGDed115F");
            bookmarkNavigator.InsertText(txtTotalDeduction115F.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGGTotDed");
            // The grand total of deductions is copied from its own text box. It is not added up
            // from the five totals written above.
            bookmarkNavigator.InsertText(txtTotalDeductClaim.Text).ApplyCharacterFormat(characterformat);

            // For Sch CGSetOff
            for (iRws = 0; iRws <= sprCGSetOffLOsses_Sheet1.NonEmptyRowCount - 1; iRws++)
            {
                // Unlike every other table in this method, table 35 gets no AddRow calls. Data
                // starts at row 4, and each sheet row goes into a row the template already has.
                // The template must therefore hold at least NonEmptyRowCount + 4 rows; for
                // example, 3 sheet rows fill table rows 4 to 6 and need 7 rows.
                iCols1 = iRws + 4;
                IWTable table2 = document.Sections[0].Tables[35];
                // Only table columns 4 to 12 are written, from sheet columns 2 to 10. Table
                // columns 0 to 3 and sheet columns 0 and 1 are not touched.
                table2[iCols1, 4].AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[iRws, 2].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 5].AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[iRws, 3].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 6].AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[iRws, 4].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 7].AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[iRws, 5].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 8].AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[iRws, 6].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 9].AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[iRws, 7].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 10].AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[iRws, 8].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 11].AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[iRws, 9].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 12].AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[iRws, 10].Text).ApplyCharacterFormat(characterformat);
            }

            // Sch CG SetOffCY next table
            for (iRws = 0; iRws <= sprSetOffCY_Sheet1.NonEmptyRowCount - 1; iRws++)
            {
                // Table 37 grows with AddRow and has two rows above its data. It has no serial
                // column: sheet columns 1 to 5 fill table columns 3 to 7, while sheet column 0 and
                // table columns 0 to 2 are not written.
                iCols1 = iRws + 2;
                IWTable table2 = document.Sections[0].Tables[37];
                if (iRws < sprSetOffCY_Sheet1.NonEmptyRowCount - 1)
                {
                    table2.AddRow();
                }
                table2[iCols1, 3].AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[iRws, 1].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 4].AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[iRws, 2].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 5].AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[iRws, 3].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 6].AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[iRws, 4].Text).ApplyCharacterFormat(characterformat);
                table2[iCols1, 7].AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[iRws, 5].Text).ApplyCharacterFormat(characterformat);
            }
        }
        #endregion
    }
}
