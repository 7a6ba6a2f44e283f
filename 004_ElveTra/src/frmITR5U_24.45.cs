/*
 * Fills a Word document built with Syncfusion DocIO from the controls of this form. Rows of
 * several FarPoint spread sheets are copied cell by cell into tables of the document's second
 * section, and text box values and fixed cells of the payment detail sheets are inserted at named
 * bookmarks. Word112A receives the document, a bookmark navigator over it and one character
 * format, and applies that format to every piece of text it adds. It edits the document in place
 * and returns nothing. It works in a fixed order: 112A, 115AD, VDA, the TPSA amounts and payments,
 * 80GGC, 80IAC, 80LA and last 115TD. Each step depends on the table indexes and bookmark names
 * matching the document's layout.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
  public partial class frmITR5U_24 : Form
  {
    /// <summary>
    /// Writes all of these parts into the given document in one pass. The three ref parameters are
    /// only read, never reassigned. The navigator is moved from bookmark to bookmark, so when the
    /// method returns it sits on the last 115TD payment bookmark.
    /// </summary>
    private void Word112A(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
    {
      // index1 is the sheet row being copied. Every loop below shares it and resets it to 0 before
      // starting.
      int index1 = 0;
      // This is the last sheet row to copy. With an empty sheet NonEmptyRowCount is 0, num1
      // becomes -1 and the loop body never runs, so the table is left as it was. checked makes any
      // overflow throw instead of wrapping.
      int num1 = checked (this.sprCG112A_Sheet1.NonEmptyRowCount - 1);
      // The bound is fixed before the loop starts. Adding rows to the document during the loop
      // does not change it, because the sheet is never touched.
      for (; index1 <= num1; index1 = checked (index1 + 1))
      {
        // Table rows 0 to 2 sit above the data, so sheet row 0 lands in table row 3 and sheet row
        // 4 in table row 7.
        int row = checked (index1 + 3);
        // Sections[1] is the document's second section and Tables[13] is its fourteenth table. The
        // lookup repeats on each pass and returns the same table every time.
        IWTable table = document.Sections[1].Tables[13];
        // A row is appended before every entry except the last, which keeps the table one row
        // ahead of the writes. With 3 sheet rows, AddRow runs for index 0 and 1, two rows are
        // added, and rows 3, 4 and 5 are written. AddRow adds at the end of the table, so the
        // writes land on consecutive rows only when row 3 is where the table ends. The two true
        // arguments copy the existing row's format and fill the new row with cells, so table[row,
        // c] exists for each column.
        if (index1 < checked (this.sprCG112A_Sheet1.NonEmptyRowCount - 1))
          table.AddRow(true, true);
        // Each of the 13 sheet columns goes to the table column with the same number. AddParagraph
        // adds a new paragraph to the cell, so any text already there stays and the sheet value
        // follows it. The cell's Text is used as a plain string; no numeric handling happens here.
        table[row, 0].AddParagraph().AppendText(this.sprCG112A_Sheet1.Cells[index1, 0].Text).ApplyCharacterFormat(characterformat);
        table[row, 1].AddParagraph().AppendText(this.sprCG112A_Sheet1.Cells[index1, 1].Text).ApplyCharacterFormat(characterformat);
        table[row, 2].AddParagraph().AppendText(this.sprCG112A_Sheet1.Cells[index1, 2].Text).ApplyCharacterFormat(characterformat);
        table[row, 3].AddParagraph().AppendText(this.sprCG112A_Sheet1.Cells[index1, 3].Text).ApplyCharacterFormat(characterformat);
        table[row, 4].AddParagraph().AppendText(this.sprCG112A_Sheet1.Cells[index1, 4].Text).ApplyCharacterFormat(characterformat);
        table[row, 5].AddParagraph().AppendText(this.sprCG112A_Sheet1.Cells[index1, 5].Text).ApplyCharacterFormat(characterformat);
        table[row, 6].AddParagraph().AppendText(this.sprCG112A_Sheet1.Cells[index1, 6].Text).ApplyCharacterFormat(characterformat);
        table[row, 7].AddParagraph().AppendText(this.sprCG112A_Sheet1.Cells[index1, 7].Text).ApplyCharacterFormat(characterformat);
        table[row, 8].AddParagraph().AppendText(this.sprCG112A_Sheet1.Cells[index1, 8].Text).ApplyCharacterFormat(characterformat);
        table[row, 9].AddParagraph().AppendText(this.sprCG112A_Sheet1.Cells[index1, 9].Text).ApplyCharacterFormat(characterformat);
        table[row, 10].AddParagraph().AppendText(this.sprCG112A_Sheet1.Cells[index1, 10].Text).ApplyCharacterFormat(characterformat);
        table[row, 11].AddParagraph().AppendText(this.sprCG112A_Sheet1.Cells[index1, 11].Text).ApplyCharacterFormat(characterformat);
        table[row, 12].AddParagraph().AppendText(this.sprCG112A_Sheet1.Cells[index1, 12].Text).ApplyCharacterFormat(characterformat);
      }
      // With the rows in place, the nine 112A totals go to bookmarks B1 to B9. MoveToBookmark
      // positions the navigator, and InsertText puts the text there and returns the text range,
      // which then receives the shared format.
      bookmarkNavigator.MoveToBookmark("B1");
      // The text goes in exactly as the box holds it, so an empty box adds empty text.
      bookmarkNavigator.InsertText(this.txtSaleValue112A.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("B2");
      bookmarkNavigator.InsertText(this.txtCostAcqWithoutIndx112A.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("B3");
      bookmarkNavigator.InsertText(this.txtAcquisitionCost112A.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("B4");
      bookmarkNavigator.InsertText(this.txtLTCGBeforelowerB1B2112A.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("B5");
      bookmarkNavigator.InsertText(this.txtFMV112A.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("B6");
      bookmarkNavigator.InsertText(this.txtFairMktValueCapAst112A.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("B7");
      bookmarkNavigator.InsertText(this.txtExpExclCnctTransfer112A.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("B8");
      bookmarkNavigator.InsertText(this.txtDeductions112A.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("B9");
      bookmarkNavigator.InsertText(this.txtBalance112A.Text).ApplyCharacterFormat(characterformat);
      // The same scheme as the 112A table, here for sheet sprCG115AD into Tables[15], with 13
      // columns starting at table row 3. num2 is computed before index1 is reset. That order has
      // no effect, since the line reads only the sheet.
      int num2 = checked (this.sprCG115AD_Sheet1.NonEmptyRowCount - 1);
      index1 = 0;
      for (; index1 <= num2; index1 = checked (index1 + 1))
      {
        // Data again starts at table row 3, below three rows above it.
        int row = checked (index1 + 3);
        IWTable table = document.Sections[1].Tables[15];
        if (index1 < checked (this.sprCG115AD_Sheet1.NonEmptyRowCount - 1))
          table.AddRow(true, true);
        // This is the same column-for-column copy as for 112A, with no serial column.
        table[row, 0].AddParagraph().AppendText(this.sprCG115AD_Sheet1.Cells[index1, 0].Text).ApplyCharacterFormat(characterformat);
        table[row, 1].AddParagraph().AppendText(this.sprCG115AD_Sheet1.Cells[index1, 1].Text).ApplyCharacterFormat(characterformat);
        table[row, 2].AddParagraph().AppendText(this.sprCG115AD_Sheet1.Cells[index1, 2].Text).ApplyCharacterFormat(characterformat);
        table[row, 3].AddParagraph().AppendText(this.sprCG115AD_Sheet1.Cells[index1, 3].Text).ApplyCharacterFormat(characterformat);
        table[row, 4].AddParagraph().AppendText(this.sprCG115AD_Sheet1.Cells[index1, 4].Text).ApplyCharacterFormat(characterformat);
        table[row, 5].AddParagraph().AppendText(this.sprCG115AD_Sheet1.Cells[index1, 5].Text).ApplyCharacterFormat(characterformat);
        table[row, 6].AddParagraph().AppendText(this.sprCG115AD_Sheet1.Cells[index1, 6].Text).ApplyCharacterFormat(characterformat);
        table[row, 7].AddParagraph().AppendText(this.sprCG115AD_Sheet1.Cells[index1, 7].Text).ApplyCharacterFormat(characterformat);
        table[row, 8].AddParagraph().AppendText(this.sprCG115AD_Sheet1.Cells[index1, 8].Text).ApplyCharacterFormat(characterformat);
        table[row, 9].AddParagraph().AppendText(this.sprCG115AD_Sheet1.Cells[index1, 9].Text).ApplyCharacterFormat(characterformat);
        table[row, 10].AddParagraph().AppendText(this.sprCG115AD_Sheet1.Cells[index1, 10].Text).ApplyCharacterFormat(characterformat);
        table[row, 11].AddParagraph().AppendText(this.sprCG115AD_Sheet1.Cells[index1, 11].Text).ApplyCharacterFormat(characterformat);
        table[row, 12].AddParagraph().AppendText(this.sprCG115AD_Sheet1.Cells[index1, 12].Text).ApplyCharacterFormat(characterformat);
      }
      // The 115AD totals use bookmarks A1 to A9, in the same field order as B1 to B9 above.
      bookmarkNavigator.MoveToBookmark("A1");
      bookmarkNavigator.InsertText(this.txtSaleValue115AD.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("A2");
      bookmarkNavigator.InsertText(this.txtCostAcqWithoutIndx115AD.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("A3");
      bookmarkNavigator.InsertText(this.txtAcquisitionCost115AD.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("A4");
      bookmarkNavigator.InsertText(this.txtLTCGBeforelowerB1B2115AD.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("A5");
      bookmarkNavigator.InsertText(this.txtFMV115AD.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("A6");
      bookmarkNavigator.InsertText(this.txtFairMktValueCapAst115AD.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("A7");
      bookmarkNavigator.InsertText(this.txtExpExclCnctTransfer115AD.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("A8");
      bookmarkNavigator.InsertText(this.txtDeductions115AD.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("A9");
      bookmarkNavigator.InsertText(this.txtBalance115AD.Text).ApplyCharacterFormat(characterformat);
      // The VDA sheet goes to Tables[17] with its own serial column, so each table row is one
      // column wider than the six sheet columns it copies.
      int num3 = checked (this.sprVDA_Sheet1.NonEmptyRowCount - 1);
      index1 = 0;
      for (; index1 <= num3; index1 = checked (index1 + 1))
      {
        // Same offset of 3 as the two tables above.
        int row = checked (index1 + 3);
        IWTable table = document.Sections[1].Tables[17];
        if (index1 < checked (this.sprVDA_Sheet1.NonEmptyRowCount - 1))
          table.AddRow(true, true);
        // Column 0 gets a 1-based serial number instead of sheet data, and sheet column c moves to
        // table column c + 1. For example, sheet row 0 puts "1" in column 0 and its first cell in
        // column 1.
        table[row, 0].AddParagraph().AppendText(checked (index1 + 1).ToString()).ApplyCharacterFormat(characterformat);
        table[row, 1].AddParagraph().AppendText(this.sprVDA_Sheet1.Cells[index1, 0].Text).ApplyCharacterFormat(characterformat);
        table[row, 2].AddParagraph().AppendText(this.sprVDA_Sheet1.Cells[index1, 1].Text).ApplyCharacterFormat(characterformat);
        table[row, 3].AddParagraph().AppendText(this.sprVDA_Sheet1.Cells[index1, 2].Text).ApplyCharacterFormat(characterformat);
        table[row, 4].AddParagraph().AppendText(this.sprVDA_Sheet1.Cells[index1, 3].Text).ApplyCharacterFormat(characterformat);
        table[row, 5].AddParagraph().AppendText(this.sprVDA_Sheet1.Cells[index1, 4].Text).ApplyCharacterFormat(characterformat);
        table[row, 6].AddParagraph().AppendText(this.sprVDA_Sheet1.Cells[index1, 5].Text).ApplyCharacterFormat(characterformat);
      }
      // The VDA totals and the TPSA amounts below are filled whether or not any VDA row was
      // copied.
      bookmarkNavigator.MoveToBookmark("SchVDATotalBP");
      bookmarkNavigator.InsertText(this.txtTotalVDABP.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchVDATotalCG");
      bookmarkNavigator.InsertText(this.txtTotalVDACG.Text).ApplyCharacterFormat(characterformat);
      // SchTPSA1 to SchTPSA7 take seven single amounts from text boxes, in the order of their
      // numbers.
      bookmarkNavigator.MoveToBookmark("SchTPSA1");
      bookmarkNavigator.InsertText(this.txtAmtPrimaryAdjUs92CE_2A.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA2");
      bookmarkNavigator.InsertText(this.txtAdditionalIncTax18PercAbove.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA3");
      bookmarkNavigator.InsertText(this.txtSurcharge12Perc.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA4");
      bookmarkNavigator.InsertText(this.txtHealthEducationCess.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA5");
      bookmarkNavigator.InsertText(this.txtTotalAdditionalTax.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA6");
      bookmarkNavigator.InsertText(this.txtTaxesPaid.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA7");
      bookmarkNavigator.InsertText(this.txtNetTaxPayable.Text).ApplyCharacterFormat(characterformat);
      // Payment details come from fixed cells in sheet rows 0 to 5, one bookmark set per row, with
      // suffix D1 to D6 meaning sheet row n-1. Within a row the columns go out of order: column 2
      // to 5Dn, 1 to 6Dn, 0 to 7Dn, 3 to 8Dn and 4 to 9Dn. So SchTPSA5D3 takes Cells[2, 2]. All
      // six rows are inserted even when their cells are blank.
      bookmarkNavigator.MoveToBookmark("SchTPSA5D1");
      // Sheet row 0 feeds the D1 bookmarks.
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[0, 2].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA6D1");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[0, 1].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA7D1");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[0, 0].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA8D1");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[0, 3].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA9D1");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[0, 4].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA5D2");
      // Sheet row 1 feeds D2 with the same column mapping. Each later group moves one sheet row
      // down.
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[1, 2].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA6D2");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA7D2");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[1, 0].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA8D2");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[1, 3].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA9D2");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA5D3");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[2, 2].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA6D3");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[2, 1].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA7D3");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[2, 0].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA8D3");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[2, 3].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA9D3");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA5D4");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[3, 2].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA6D4");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[3, 1].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA7D4");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[3, 0].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA8D4");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[3, 3].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA9D4");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA5D5");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[4, 2].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA6D5");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[4, 1].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA7D5");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[4, 0].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA8D5");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[4, 3].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA9D5");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA5D6");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[5, 2].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA6D6");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[5, 1].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA7D6");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[5, 0].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA8D6");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[5, 3].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("SchTPSA9D6");
      bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat(characterformat);
      // 80GGC is written only when its sheet has data. When it is empty, both the table and the
      // four 80GGC total bookmarks are left untouched, unlike the blocks above, which always run.
      if (this.spr80GGC_Sheet1.NonEmptyRowCount > 0)
      {
        int num4 = checked (this.spr80GGC_Sheet1.NonEmptyRowCount - 1);
        index1 = 0;
        for (; index1 <= num4; index1 = checked (index1 + 1))
        {
          // Tables[20] has one more row above its data than the other tables, so data starts at
          // table row 4. Sheet row 0 lands in row 4 and sheet row 2 in row 6.
          int row = checked (index1 + 4);
          // Tables[20] is the twenty-first table of the second section, fetched again on each
          // pass.
          IWTable table = document.Sections[1].Tables[20];
          if (index1 < checked (this.spr80GGC_Sheet1.NonEmptyRowCount - 1))
            table.AddRow(true, true);
          // The serial number goes in column 0, and sheet columns 0 to 6 go to table columns 1 to
          // 7.
          table[row, 0].AddParagraph().AppendText(checked (index1 + 1).ToString()).ApplyCharacterFormat(characterformat);
          table[row, 1].AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[index1, 0].Text).ApplyCharacterFormat(characterformat);
          table[row, 2].AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[index1, 1].Text).ApplyCharacterFormat(characterformat);
          table[row, 3].AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[index1, 2].Text).ApplyCharacterFormat(characterformat);
          table[row, 4].AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[index1, 3].Text).ApplyCharacterFormat(characterformat);
          table[row, 5].AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[index1, 4].Text).ApplyCharacterFormat(characterformat);
          table[row, 6].AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[index1, 5].Text).ApplyCharacterFormat(characterformat);
          table[row, 7].AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[index1, 6].Text).ApplyCharacterFormat(characterformat);
        }
        // The totals are inserted only in this branch, after the rows, in the order cash, other,
        // total, eligible amount.
        bookmarkNavigator.MoveToBookmark("txt80GGCCash");
        bookmarkNavigator.InsertText(this.txt80GGCCash.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("txt80GGCOther");
        bookmarkNavigator.InsertText(this.txt80GGCOther.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("txt80GGCTotal");
        bookmarkNavigator.InsertText(this.txt80GGCTotal.Text).ApplyCharacterFormat(characterformat);
        bookmarkNavigator.MoveToBookmark("txt80GGCeligibleamt");
        bookmarkNavigator.InsertText(this.txt80GGCeligibleamt.Text).ApplyCharacterFormat(characterformat);
      }
      // 80IAC is filled only when its sheet has rows. It goes into Tables[22] from row 3, with a
      // serial column followed by the five sheet columns. No bookmarks belong to this block.
      if (this.sprSch80IAC_Sheet1.NonEmptyRowCount > 0)
      {
        int num4 = checked (this.sprSch80IAC_Sheet1.NonEmptyRowCount - 1);
        index1 = 0;
        for (; index1 <= num4; index1 = checked (index1 + 1))
        {
          int row = checked (index1 + 3);
          IWTable table = document.Sections[1].Tables[22];
          if (index1 < checked (this.sprSch80IAC_Sheet1.NonEmptyRowCount - 1))
            table.AddRow(true, true);
          // The serial number is index1 + 1, so the first copied row is numbered 1.
          table[row, 0].AddParagraph().AppendText(checked (index1 + 1).ToString()).ApplyCharacterFormat(characterformat);
          table[row, 1].AddParagraph().AppendText(this.sprSch80IAC_Sheet1.Cells[index1, 0].Text).ApplyCharacterFormat(characterformat);
          table[row, 2].AddParagraph().AppendText(this.sprSch80IAC_Sheet1.Cells[index1, 1].Text).ApplyCharacterFormat(characterformat);
          table[row, 3].AddParagraph().AppendText(this.sprSch80IAC_Sheet1.Cells[index1, 2].Text).ApplyCharacterFormat(characterformat);
          table[row, 4].AddParagraph().AppendText(this.sprSch80IAC_Sheet1.Cells[index1, 3].Text).ApplyCharacterFormat(characterformat);
          table[row, 5].AddParagraph().AppendText(this.sprSch80IAC_Sheet1.Cells[index1, 4].Text).ApplyCharacterFormat(characterformat);
        }
      }
      // 80LA goes to Tables[23] the same way, with seven sheet columns after the serial column.
      // Its single total bookmark is filled only when rows exist.
      if (this.sprsch80LA_Sheet1.NonEmptyRowCount > 0)
      {
        int num4 = checked (this.sprsch80LA_Sheet1.NonEmptyRowCount - 1);
        index1 = 0;
        for (; index1 <= num4; index1 = checked (index1 + 1))
        {
          int row = checked (index1 + 3);
          IWTable table = document.Sections[1].Tables[23];
          if (index1 < checked (this.sprsch80LA_Sheet1.NonEmptyRowCount - 1))
            table.AddRow(true, true);
          // Same layout as 80IAC, but this sheet has two more columns, 5 and 6, landing in table
          // columns 6 and 7.
          table[row, 0].AddParagraph().AppendText(checked (index1 + 1).ToString()).ApplyCharacterFormat(characterformat);
          table[row, 1].AddParagraph().AppendText(this.sprsch80LA_Sheet1.Cells[index1, 0].Text).ApplyCharacterFormat(characterformat);
          table[row, 2].AddParagraph().AppendText(this.sprsch80LA_Sheet1.Cells[index1, 1].Text).ApplyCharacterFormat(characterformat);
          table[row, 3].AddParagraph().AppendText(this.sprsch80LA_Sheet1.Cells[index1, 2].Text).ApplyCharacterFormat(characterformat);
          table[row, 4].AddParagraph().AppendText(this.sprsch80LA_Sheet1.Cells[index1, 3].Text).ApplyCharacterFormat(characterformat);
          table[row, 5].AddParagraph().AppendText(this.sprsch80LA_Sheet1.Cells[index1, 4].Text).ApplyCharacterFormat(characterformat);
          table[row, 6].AddParagraph().AppendText(this.sprsch80LA_Sheet1.Cells[index1, 5].Text).ApplyCharacterFormat(characterformat);
          table[row, 7].AddParagraph().AppendText(this.sprsch80LA_Sheet1.Cells[index1, 6].Text).ApplyCharacterFormat(characterformat);
        }
        bookmarkNavigator.MoveToBookmark("txtsch80LATotal");
        bookmarkNavigator.InsertText(this.txtsch80LATotal.Text).ApplyCharacterFormat(characterformat);
      }
      // The 115TD values are always inserted. Each one comes from a text box with the same name as
      // its bookmark, including the 4i to 4iv sub-items.
      bookmarkNavigator.MoveToBookmark("txt115TD_1");
      bookmarkNavigator.InsertText(this.txt115TD_1.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_2");
      bookmarkNavigator.InsertText(this.txt115TD_2.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_3");
      bookmarkNavigator.InsertText(this.txt115TD_3.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_4i");
      bookmarkNavigator.InsertText(this.txt115TD_4i.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_4ii");
      bookmarkNavigator.InsertText(this.txt115TD_4ii.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_4iii");
      bookmarkNavigator.InsertText(this.txt115TD_4iii.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_4iv");
      bookmarkNavigator.InsertText(this.txt115TD_4iv.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_5");
      bookmarkNavigator.InsertText(this.txt115TD_5.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_6");
      bookmarkNavigator.InsertText(this.txt115TD_6.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_7");
      bookmarkNavigator.InsertText(this.txt115TD_7.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_8");
      bookmarkNavigator.InsertText(this.txt115TD_8.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_9");
      bookmarkNavigator.InsertText(this.txt115TD_9.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_10");
      bookmarkNavigator.InsertText(this.txt115TD_10.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_11");
      bookmarkNavigator.InsertText(this.txt115TD_11.Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_12");
      bookmarkNavigator.InsertText(this.txt115TD_12.Text).ApplyCharacterFormat(characterformat);
      // The three 115TD payment rows follow the TPSA column order. By the bookmark names, the date
      // comes from column 2, bank name from 1, BSR from 0, SRN from 3 and amount from 4. Suffix n
      // reads sheet row n-1, so only rows 0 to 2 are used.
      bookmarkNavigator.MoveToBookmark("txt115TD_13Date1");
      // Sheet row 0 fills the bookmarks ending in 1.
      bookmarkNavigator.InsertText(this.spr115TDPaymentDetails_Sheet1.Cells[0, 2].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_13BankName1");
      bookmarkNavigator.InsertText(this.spr115TDPaymentDetails_Sheet1.Cells[0, 1].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_13BSR1");
      bookmarkNavigator.InsertText(this.spr115TDPaymentDetails_Sheet1.Cells[0, 0].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_13SRN1");
      bookmarkNavigator.InsertText(this.spr115TDPaymentDetails_Sheet1.Cells[0, 3].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_13Amt1");
      bookmarkNavigator.InsertText(this.spr115TDPaymentDetails_Sheet1.Cells[0, 4].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_13Date2");
      // Sheet row 1 fills the bookmarks ending in 2, with the same column order.
      bookmarkNavigator.InsertText(this.spr115TDPaymentDetails_Sheet1.Cells[1, 2].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_13BankName2");
      bookmarkNavigator.InsertText(this.spr115TDPaymentDetails_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_13BSR2");
      bookmarkNavigator.InsertText(this.spr115TDPaymentDetails_Sheet1.Cells[1, 0].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_13SRN2");
      bookmarkNavigator.InsertText(this.spr115TDPaymentDetails_Sheet1.Cells[1, 3].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_13Amt2");
      bookmarkNavigator.InsertText(this.spr115TDPaymentDetails_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_13Date3");
      // Sheet row 2 fills the bookmarks ending in 3. Its amount is the last insert the method
      // makes.
      bookmarkNavigator.InsertText(this.spr115TDPaymentDetails_Sheet1.Cells[2, 2].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_13BankName3");
      bookmarkNavigator.InsertText(this.spr115TDPaymentDetails_Sheet1.Cells[2, 1].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_13BSR3");
      bookmarkNavigator.InsertText(this.spr115TDPaymentDetails_Sheet1.Cells[2, 0].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_13SRN3");
      bookmarkNavigator.InsertText(this.spr115TDPaymentDetails_Sheet1.Cells[2, 3].Text).ApplyCharacterFormat(characterformat);
      bookmarkNavigator.MoveToBookmark("txt115TD_13Amt3");
      bookmarkNavigator.InsertText(this.spr115TDPaymentDetails_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
    }
  }
}
