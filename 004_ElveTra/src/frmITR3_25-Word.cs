/*
 * Copies the form's grid and text-box contents into an already-loaded Word document, using
 * Syncfusion DocIO for the document and FarPoint Spread sheets as the data source. One method
 * visits six sheets in a fixed order. Each sheet's non-empty rows go into a table at a fixed index
 * in the document's second section, and the cells are written as new paragraphs with the shared
 * character format. Between some of the tables, the bookmark navigator drops summary text-box
 * values at named bookmarks. The template must already contain those tables, their first data rows
 * and every bookmark named here.
 */
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;

namespace ElveTra;

public partial class frmITR3_25 : Form
{
    /// <summary>
    /// The three ref parameters are only read, never reassigned, so only the document's contents
    /// change. Every inserted piece of text gets the same characterformat instance.
    /// </summary>
    private void Word112A_115AD(
        ref BookmarksNavigator bookmarkNavigator,
        ref WCharacterFormat characterformat,
        ref WordDocument document
    )
    {
        // num2 holds the target table row and is shared by all six loops. Each loop sets it before
        // use, so no value carries over from one loop to the next.
        int num2;
        // The last sheet row index; when the sheet has no non-empty rows this is -1 and the loop
        // body never runs, leaving the template's data row blank.
        int num3 = checked(sprCG112A_Sheet1.NonEmptyRowCount - 1);
        for (int i = 0; i <= num3; i++)
        {
            // Sheet rows map to table rows offset by three, because table rows 0 to 2 sit above
            // the data: sheet row 0 goes to table row 3, sheet row 4 to table row 7.
            num2 = checked(i + 3);
            // The table is looked up again on every pass, but the index is constant, so each pass
            // writes to the same table.
            IWTable wTable = document.Sections[1].Tables[12];
            // A row is appended on every pass except the last, so n sheet rows grow the table by
            // n-1. With 3 rows, passes 0 and 1 append, and rows 3, 4 and 5 are filled. The first
            // write relies on row 3 already existing in the template.
            if (i < checked(sprCG112A_Sheet1.NonEmptyRowCount - 1))
            {
                wTable.AddRow();
            }
            // Sheet column c goes to table column c, for columns 0 to 14. AddParagraph adds a
            // paragraph to the cell instead of replacing its text, so any text already in the
            // template cell is kept. Cell Text is copied as displayed, with no number parsing.
            wTable[num2, 0].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 1].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 2].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 3].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 4].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 5].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 6].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 7].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 8].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 9].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 10].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 11].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 12].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 13].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 14].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
        }
        // The bookmarks B1 to B9 take the nine summary boxes for the first table, in this fixed
        // pairing. A missing bookmark or a renamed text box would break the pairing.
        bookmarkNavigator.MoveToBookmark("B1");
        bookmarkNavigator.InsertText(txtSaleValue112A.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("B2");
        bookmarkNavigator.InsertText(txtCostAcqWithoutIndx112A.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("B3");
        bookmarkNavigator.InsertText(txtAcquisitionCost112A.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("B4");
        bookmarkNavigator.InsertText(txtLTCGBeforelowerB1B2112A.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("B5");
        bookmarkNavigator.InsertText(txtFMV112A.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("B6");
        bookmarkNavigator.InsertText(txtFairMktValueCapAst112A.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("B7");
        bookmarkNavigator.InsertText(txtExpExclCnctTransfer112A.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("B8");
        bookmarkNavigator.InsertText(txtDeductions112A.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("B9");
        bookmarkNavigator.InsertText(txtBalance112A.Text).ApplyCharacterFormat(characterformat);
        // The second sheet uses the same row offset and row-adding scheme but targets table 14 and
        // copies 14 columns (0 to 13).
        int num = checked(sprCG115AD_Sheet1.NonEmptyRowCount - 1);
        for (int i = 0; i <= num; i++)
        {
            num2 = checked(i + 3);
            IWTable wTable = document.Sections[1].Tables[14];
            if (i < checked(sprCG115AD_Sheet1.NonEmptyRowCount - 1))
            {
                wTable.AddRow();
            }
            wTable[num2, 0].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 1].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 2].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 3].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 4].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 5].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 6].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 7].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 8].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 9].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 10].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 11].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 12].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
            wTable[num2, 13].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
        }
        // The A1 to A9 bookmarks follow the same order of fields as B1 to B9, filled from the
        // second set of summary boxes.
        bookmarkNavigator.MoveToBookmark("A1");
        bookmarkNavigator.InsertText(txtSaleValue115AD.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("A2");
        bookmarkNavigator.InsertText(txtCostAcqWithoutIndx115AD.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("A3");
        bookmarkNavigator.InsertText(txtAcquisitionCost115AD.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("A4");
        bookmarkNavigator.InsertText(txtLTCGBeforelowerB1B2115AD.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("A5");
        bookmarkNavigator.InsertText(txtFMV115AD.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("A6");
        bookmarkNavigator.InsertText(txtFairMktValueCapAst115AD.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("A7");
        bookmarkNavigator.InsertText(txtExpExclCnctTransfer115AD.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("A8");
        bookmarkNavigator.InsertText(txtDeductions115AD.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("A9");
        bookmarkNavigator.InsertText(txtBalance115AD.Text).ApplyCharacterFormat(characterformat);
        // The third sheet goes to table 16. Unlike the first two, column 0 of the table gets a
        // generated serial number and the sheet's columns shift one to the right.
        int num13 = checked(sprVDA_Sheet1.NonEmptyRowCount - 1);
        for (int j = 0; j <= num13; j++)
        {
            num2 = checked(j + 3);
            IWTable wTable6 = document.Sections[1].Tables[16];
            if (j < checked(sprVDA_Sheet1.NonEmptyRowCount - 1))
            {
                wTable6.AddRow();
            }
            // The serial is the 1-based sheet row, so sheet row 0 writes "1" at table row 3,
            // column 0, and its sheet column 0 goes to table column 1.
            wTable6[num2, 0].AddParagraph().AppendText(checked(j + 1).ToString()).ApplyCharacterFormat(characterformat);
            wTable6[num2, 1].AddParagraph().AppendText(sprVDA_Sheet1.Cells[j, 0].Text).ApplyCharacterFormat(characterformat);
            wTable6[num2, 2].AddParagraph().AppendText(sprVDA_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
            wTable6[num2, 3].AddParagraph().AppendText(sprVDA_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
            wTable6[num2, 4].AddParagraph().AppendText(sprVDA_Sheet1.Cells[j, 3].Text).ApplyCharacterFormat(characterformat);
            wTable6[num2, 5].AddParagraph().AppendText(sprVDA_Sheet1.Cells[j, 4].Text).ApplyCharacterFormat(characterformat);
            wTable6[num2, 6].AddParagraph().AppendText(sprVDA_Sheet1.Cells[j, 5].Text).ApplyCharacterFormat(characterformat);
        }
        // The two totals bookmarks are filled after the table rows, from their own text boxes, not
        // summed from the grid.
        bookmarkNavigator.MoveToBookmark("SchVDATotalBP");
        bookmarkNavigator.InsertText(txtTotalVDABP.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("SchVDATotalCG");
        bookmarkNavigator.InsertText(txtTotalVDACG.Text).ApplyCharacterFormat(characterformat);
        int num15 = checked(spr80GGC_Sheet1.NonEmptyRowCount - 1);
        for (int k = 0; k <= num15; k++)
        {
            // This table's data starts at row 4, one lower than the others, so sheet row 0 lands
            // in table row 4. The template's row 4 must exist for the first write.
            num2 = checked(k + 4);
            IWTable wTable7 = document.Sections[1].Tables[18];
            if (k < checked(spr80GGC_Sheet1.NonEmptyRowCount - 1))
            {
                wTable7.AddRow();
            }
            // The serial number plus sheet columns 0 to 6 fill table columns 0 to 7.
            wTable7[num2, 0].AddParagraph().AppendText(checked(k + 1).ToString()).ApplyCharacterFormat(characterformat);
            wTable7[num2, 1].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[k, 0].Text).ApplyCharacterFormat(characterformat);
            wTable7[num2, 2].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[k, 1].Text).ApplyCharacterFormat(characterformat);
            wTable7[num2, 3].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[k, 2].Text).ApplyCharacterFormat(characterformat);
            wTable7[num2, 4].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[k, 3].Text).ApplyCharacterFormat(characterformat);
            wTable7[num2, 5].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[k, 4].Text).ApplyCharacterFormat(characterformat);
            wTable7[num2, 6].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[k, 5].Text).ApplyCharacterFormat(characterformat);
            wTable7[num2, 7].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[k, 6].Text).ApplyCharacterFormat(characterformat);
        }
        // Four bookmarks take the cash, other, total and eligible amounts straight from their text
        // boxes. No check is made that the total matches the sum of the parts.
        bookmarkNavigator.MoveToBookmark("Sch80GGCCash");
        bookmarkNavigator.InsertText(txt80GGCCash.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("Sch80GGCOther");
        bookmarkNavigator.InsertText(txt80GGCOther.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("Sch80GGCTotal");
        bookmarkNavigator.InsertText(txt80GGCTotal.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("Sch80GGCEligible");
        bookmarkNavigator.InsertText(txt80GGCeligibleamt.Text).ApplyCharacterFormat(characterformat);
        // The fifth sheet fills table 20 with the same serial-plus-seven-columns layout and data
        // starting at row 3. No bookmarks follow this table.
        int num17 = checked(spr80DD_Sheet1.NonEmptyRowCount - 1);
        for (int l = 0; l <= num17; l++)
        {
            num2 = checked(l + 3);
            IWTable wTable8 = document.Sections[1].Tables[20];
            if (l < checked(spr80DD_Sheet1.NonEmptyRowCount - 1))
            {
                wTable8.AddRow();
            }
            wTable8[num2, 0].AddParagraph().AppendText(checked(l + 1).ToString()).ApplyCharacterFormat(characterformat);
            wTable8[num2, 1].AddParagraph().AppendText(spr80DD_Sheet1.Cells[l, 0].Text).ApplyCharacterFormat(characterformat);
            wTable8[num2, 2].AddParagraph().AppendText(spr80DD_Sheet1.Cells[l, 1].Text).ApplyCharacterFormat(characterformat);
            wTable8[num2, 3].AddParagraph().AppendText(spr80DD_Sheet1.Cells[l, 2].Text).ApplyCharacterFormat(characterformat);
            wTable8[num2, 4].AddParagraph().AppendText(spr80DD_Sheet1.Cells[l, 3].Text).ApplyCharacterFormat(characterformat);
            wTable8[num2, 5].AddParagraph().AppendText(spr80DD_Sheet1.Cells[l, 4].Text).ApplyCharacterFormat(characterformat);
            wTable8[num2, 6].AddParagraph().AppendText(spr80DD_Sheet1.Cells[l, 5].Text).ApplyCharacterFormat(characterformat);
            wTable8[num2, 7].AddParagraph().AppendText(spr80DD_Sheet1.Cells[l, 6].Text).ApplyCharacterFormat(characterformat);
        }
        // The last sheet fills table 21, copying sheet columns 0 to 3 after a serial number. The
        // method then returns with no closing bookmarks, so the caller must do any saving or
        // conversion of the document.
        int num19 = checked(spr80U_Sheet1.NonEmptyRowCount - 1);
        for (int m = 0; m <= num19; m++)
        {
            num2 = checked(m + 3);
            IWTable wTable9 = document.Sections[1].Tables[21];
            if (m < checked(spr80U_Sheet1.NonEmptyRowCount - 1))
            {
                wTable9.AddRow();
            }
            wTable9[num2, 0].AddParagraph().AppendText(checked(m + 1).ToString()).ApplyCharacterFormat(characterformat);
            wTable9[num2, 1].AddParagraph().AppendText(spr80U_Sheet1.Cells[m, 0].Text).ApplyCharacterFormat(characterformat);
            wTable9[num2, 2].AddParagraph().AppendText(spr80U_Sheet1.Cells[m, 1].Text).ApplyCharacterFormat(characterformat);
            wTable9[num2, 3].AddParagraph().AppendText(spr80U_Sheet1.Cells[m, 2].Text).ApplyCharacterFormat(characterformat);
            wTable9[num2, 4].AddParagraph().AppendText(spr80U_Sheet1.Cells[m, 3].Text).ApplyCharacterFormat(characterformat);
        }
    }
}
