/*
 * Fills the capital-gains part of a Word document, using Syncfusion DocIO, with values taken from
 * the form's data tables, FarPoint spread sheets, form fields and text boxes. The single method
 * works in two phases. First it fills eleven tables found by position in the first section; nine
 * of them grow by one row per source record and two have a fixed number of rows. Then it walks a
 * bookmark navigator through a long run of named bookmarks, inserting one value at each. Every
 * inserted text gets the caller's character format. The loop counters i and j are form state
 * shared by all the loops.
 */
using Syncfusion.DocIO.DLS;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Writes the capital gains figures into document and returns nothing; the changes live in
        /// the document object, which the caller keeps and saves. The three parameters are passed
        /// by ref but only read here, so the caller's references point to the same objects
        /// afterward. The document must already hold tables at section 0 indices 59 to 81 with the
        /// header rows and column counts used below, and bookmarks with the SchCG and related
        /// names. Tables are looked up by position, so adding or removing a table ahead of them
        /// shifts every lookup.
        /// </summary>
        private void WordCG(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // Amt and Amt1 hold the only values this method works out itself: the sums inserted at
            // SchCGA3eTot and SchCGB10aTot.
            double Amt, Amt1;
            // Each loop reads its upper bound once, into its own loopTo variable, when the loop
            // starts; the row-adding test inside each loop reads the count again instead.
            int loopTo, loopTo1, loopTo2, loopTo3, loopTo4, loopTo5, loopTo6, loopTo7, loopTo8, loopTo9, loopTo10;
            // table is reassigned at the top of every pass, but within one loop it always refers
            // to the same document table.
            IWTable table;

            // For an empty data table this guard skips the loop, and the for condition alone would
            // also give zero passes; either way the blank data row already in table 59 stays
            // blank.
            if (dtSTCG_Land.Rows.Count > 0)
            {
                // i and j are not declared in this method, so they are shared form state; every
                // loop below overwrites both and leaves them holding the last loop's values.
                for (i = 0, loopTo = dtSTCG_Land.Rows.Count - 1; i <= loopTo; i++)
                {   // i is the data source row, j is the word form row.. j is initition from 1
                    // Row 0 of table 59 is its header, so record i goes to Word row i + 1; for
                    // three records the rows written are 1, 2 and 3.
                    j = i + 1;
                    // Adding rows to one table doesn't change the positional index of any other
                    // table, so the fixed indices used later stay valid after these loops grow
                    // their tables.
                    table = document.Sections[0].Tables[59];
                    // A row is added for every record except the last, because the table starts
                    // with exactly one blank data row and each added row is the slot for the next
                    // record. With three records, passes 0 and 1 each append a row, giving a
                    // header plus three data rows, and pass 2 writes into the last row without
                    // adding one. AddRow appends at the end, so this only lines up while that
                    // blank data row is the table's last row.
                    if (i < dtSTCG_Land.Rows.Count - 1)
                        table.AddRow(true, true);
                    {
                        // This brace block is not part of the if above; it runs on every pass, so
                        // each record is written whether or not a row was added. The first cell
                        // gets a 1-based serial number, i + 1, instead of a source value.
                        var withBlock = (WTextBody)table[j, 0];
                        // AddParagraph appends a new paragraph to the cell, so any text already in
                        // the cell stays above the inserted value. Col1 to Col9 map one to one
                        // onto Word columns 1 to 9, and DBNull.ToString gives an empty string, so
                        // null fields leave the cell blank.
                        withBlock.AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 1]).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col1"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 2]).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col2"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 3]).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col3"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 4]).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col4"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 5]).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col5"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 6]).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col6"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 7]).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col7"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 8]).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col8"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 9]).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col9"].ToString()).ApplyCharacterFormat(characterformat);
                    }
                }
            }

            // Deemed short-term records go into table 61, whose layout differs from table 59: it
            // has two header rows, and its record columns start at column 3.
            if (dtSTCG_DeemedCG.Rows.Count > 0)
            {
                for (i = 0, loopTo1 = dtSTCG_DeemedCG.Rows.Count - 1; i <= loopTo1; i++)
                {   // i is the data source row, j is the word form row
                    // j starts at i + 2 because table 61 has two header rows, so record 0 lands in
                    // row 2 and record 4 in row 6.
                    j = i + 2;
                    table = document.Sections[0].Tables[61];
                    if (i < dtSTCG_DeemedCG.Rows.Count - 1)
                        table.AddRow(true, true);
                    {
                        // Columns 0 to 2 of these rows are left as they are; the serial number
                        // goes in column 3, and Col1 to Col5 fill columns 4 to 8.
                        var withBlock1 = (WTextBody)table[j, 3];
                        withBlock1.AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 4]).AddParagraph().AppendText(dtSTCG_DeemedCG.Rows[i]["Col1"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 5]).AddParagraph().AppendText(dtSTCG_DeemedCG.Rows[i]["Col2"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 6]).AddParagraph().AppendText(dtSTCG_DeemedCG.Rows[i]["Col3"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 7]).AddParagraph().AppendText(dtSTCG_DeemedCG.Rows[i]["Col4"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 8]).AddParagraph().AppendText(dtSTCG_DeemedCG.Rows[i]["Col5"].ToString()).ApplyCharacterFormat(characterformat);
                    }
                }
            }

            // Long-term land records use the same one-header, ten-column mapping as table 59, with
            // table 65 as the target; the serial number goes in column 0 and Col1 to Col9 in
            // columns 1 to 9.
            if (dtLTCG_Land.Rows.Count > 0)
            {
                for (i = 0, loopTo2 = dtLTCG_Land.Rows.Count - 1; i <= loopTo2; i++)
                {   // i is the data source row, j is the word form row.. j is initition from 1
                    j = i + 1;
                    table = document.Sections[0].Tables[65];
                    if (i < dtLTCG_Land.Rows.Count - 1)
                        table.AddRow(true, true);
                    {
                        var withBlock2 = (WTextBody)table[j, 0];
                        withBlock2.AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 1]).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col1"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 2]).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col2"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 3]).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col3"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 4]).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col4"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 5]).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col5"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 6]).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col6"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 7]).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col7"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 8]).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col8"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 9]).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col9"].ToString()).ApplyCharacterFormat(characterformat);
                    }
                }
            }

            // Table 67 has one header row, but its column 0 is skipped: the serial number goes in
            // column 1 and Col1 to Col5 in columns 2 to 6.
            if (dtLTCG_DeemedInc.Rows.Count > 0)
            {
                for (i = 0, loopTo3 = dtLTCG_DeemedInc.Rows.Count - 1; i <= loopTo3; i++)
                {   // i is the data source row, j is the word form row.. j is initition from 1
                    j = i + 1;
                    table = document.Sections[0].Tables[67];
                    if (i < dtLTCG_DeemedInc.Rows.Count - 1)
                        table.AddRow(true, true);
                    {
                        var withBlock3 = (WTextBody)table[j, 1];
                        withBlock3.AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 2]).AddParagraph().AppendText(dtLTCG_DeemedInc.Rows[i]["Col1"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 3]).AddParagraph().AppendText(dtLTCG_DeemedInc.Rows[i]["Col2"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 4]).AddParagraph().AppendText(dtLTCG_DeemedInc.Rows[i]["Col3"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 5]).AddParagraph().AppendText(dtLTCG_DeemedInc.Rows[i]["Col4"].ToString()).ApplyCharacterFormat(characterformat);
                        ((WTextBody)table[j, 6]).AddParagraph().AppendText(dtLTCG_DeemedInc.Rows[i]["Col5"].ToString()).ApplyCharacterFormat(characterformat);
                    }
                }
            }

            // From here on the sources are FarPoint sheets rather than data tables, and there is
            // no separate count check; when NonEmptyRowCount is 0 the for condition fails at once
            // and the table's blank row stays empty. Sheet rows 0 through NonEmptyRowCount - 1 are
            // read, using each cell's displayed Text.
            for (i = 0, loopTo4 = sprDeduct9_Sheet1.NonEmptyRowCount - 1; i <= loopTo4; i++)
            {   // i is the data source row, j is the word form row
                // Table 69 has two header rows, so sheet row i lands on Word row i + 2.
                j = i + 2;
                table = document.Sections[0].Tables[69];
                // As in the data-table loops, the last sheet row reuses the existing blank row
                // instead of adding one, so one sheet row means no AddRow call at all.
                if (i < sprDeduct9_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);
                {
                    // Word columns 1 and 2 take sheet columns 0 and 1. Word column 3 joins sheet
                    // columns 2 and 3 with one space, so A and B become "A B" and two empty cells
                    // still give a single space. Word columns 4 to 9 then take sheet columns 4 to
                    // 9 with matching numbers.
                    var withBlock4 = (WTextBody)table[j, 0];
                    withBlock4.AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 2].Text + " " + sprDeduct9_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 5]).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 6]).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 7]).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 8]).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 9]).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                }
            }

            // The 54D deduction sheet goes into table 73, which also has two header rows, so sheet
            // row i lands on Word row i + 2.
            for (i = 0, loopTo5 = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1; i <= loopTo5; i++)
            {   // i is the data source row, j is the word form row
                j = i + 2;
                table = document.Sections[0].Tables[73];
                if (i < sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);
                {
                    // The column mapping is not in order: sheet columns 0 to 3 go to Word columns
                    // 1 to 4, sheet columns 5 to 7 go to Word columns 5 to 7, and sheet column 4
                    // goes last, into Word column 8. Reordering columns on either side means
                    // checking this mapping.
                    var withBlock5 = (WTextBody)table[j, 0];
                    withBlock5.AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 5]).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 6]).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 7]).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 8]).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                }
            }

            // Table 75 is the narrowest target: sheet columns 0 to 3 map in order onto Word
            // columns 1 to 4, after the serial number in column 0.
            for (i = 0, loopTo6 = sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1; i <= loopTo6; i++)
            {   // i is the data source row, j is the word form row
                j = i + 2;
                table = document.Sections[0].Tables[75];
                if (i < sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);
                {
                    var withBlock6 = (WTextBody)table[j, 0];
                    withBlock6.AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                }
            }

            // Table 76 uses the same reordered mapping as table 73: sheet column 4 goes to Word
            // column 8, after sheet columns 5 to 7.
            for (i = 0, loopTo7 = sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1; i <= loopTo7; i++)
            {   // i is the data source row, j is the word form row
                j = i + 2;
                table = document.Sections[0].Tables[76];
                if (i < sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);
                {
                    var withBlock7 = (WTextBody)table[j, 0];
                    withBlock7.AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 5]).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 6]).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 7]).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 8]).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                }
            }

            // Table 77 repeats that mapping for the 54GA sheet; the loops for tables 73, 76 and 77
            // differ only in their source sheet and table index.
            for (i = 0, loopTo8 = sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1; i <= loopTo8; i++)
            {   // i is the data source row, j is the word form row
                j = i + 2;
                table = document.Sections[0].Tables[77];
                if (i < sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);
                {
                    var withBlock8 = (WTextBody)table[j, 0];
                    withBlock8.AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 5]).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 6]).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 7]).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[j, 8]).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                }
            }

            // The set-off rows fill table 79 without adding rows, so the table must already hold
            // at least NonEmptyRowCount + 4 rows. No serial number is written here.
            for (i = 0, loopTo9 = sprCGSetOffLOsses_Sheet1.NonEmptyRowCount - 1; i <= loopTo9; i++)
            {   // i is the data source row, j is the word form row
                // Rows 0 to 3 of table 79 are header rows, so sheet row 0 maps to Word row 4.
                // Sheet columns 2 to 10 go to Word columns 4 to 12, a constant offset of 2; sheet
                // columns 0 and 1 and Word columns 0 to 3 are left as they are.
                j = i + 4;
                var withBlock9 = document.Sections[0].Tables[79];
                ((WTextBody)withBlock9[j, 4]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)withBlock9[j, 5]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)withBlock9[j, 6]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)withBlock9[j, 7]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)withBlock9[j, 8]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)withBlock9[j, 9]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)withBlock9[j, 10]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)withBlock9[j, 11]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)withBlock9[j, 12]).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
            }

            // CG Set off losses
            for (i = 0, loopTo10 = sprSetOffCY_Sheet1.NonEmptyRowCount - 1; i <= loopTo10; i++)
            {
                // Table 81 also has a fixed size, with two header rows, and needs at least
                // NonEmptyRowCount + 2 rows. Sheet columns 1 to 5 go to Word columns 2 to 6, an
                // offset of 1, and the columns before those keep their existing content.
                j = i + 2;
                var withBlock10 = document.Sections[0].Tables[81];
                ((WTextBody)withBlock10[j, 2]).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)withBlock10[j, 3]).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)withBlock10[j, 4]).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)withBlock10[j, 5]).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)withBlock10[j, 6]).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
            }

            // Exactly one of three tick-box bookmarks gets a check mark, chosen by the text of
            // LTCG sheet cell (94, 4). The comparison is exact and case-sensitive, so yes, Y, N/A
            // or a blank cell match no branch and no box is ticked. The same cell's text is also
            // inserted at SchCGB9aia further down.
            if (sprLTCG_Sheet1.Cells[94, 4].Text == "Yes")
            {
                // InsertText writes at the navigator's current bookmark, so every insert must come
                // after its MoveToBookmark. Every pair below keeps that order.
                bookmarkNavigator.MoveToBookmark("SchCGB10aYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else if (sprLTCG_Sheet1.Cells[94, 4].Text == "No")
            {
                bookmarkNavigator.MoveToBookmark("SchCGB10aNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else if (sprLTCG_Sheet1.Cells[94, 4].Text == "NA")
            {
                bookmarkNavigator.MoveToBookmark("SchCGB10aNotApp");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }

            // From here each pair moves to a named bookmark and inserts one value. Values are the
            // cell's displayed Text, so any number formatting shown in the sheet carries into the
            // document. The STCG land sheet supplies rows 2 to 4 and 6 to 13 of column 4; row 5 is
            // not copied.
            bookmarkNavigator.MoveToBookmark("SchCGA1ai");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1aii");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1aiii");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1bi");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[6, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1bii");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1biia");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1biii");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1biv");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1c");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1d");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1e");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
            // Section A2 switches to the general STCG sheet, starting at row 1, column 4.
            bookmarkNavigator.MoveToBookmark("SchCGA2a");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA2ai");
            // SchCGA2ai and SchCGA2aii take two form fields of type double rather than sheet
            // cells; Conversions.ToString turns them into text, so a field left at 0 prints as 0
            // rather than blank.
            bookmarkNavigator.InsertText(Conversions.ToString(dblSTCGFMV11UAE2)).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA2aii");
            bookmarkNavigator.InsertText(Conversions.ToString(dblSTCGFMV11UAE3)).ApplyCharacterFormat(characterformat);

            // From SchCGA2b on, column 4 of the STCG sheet feeds the bookmarks row by row; row 6
            // is skipped between SchCGA3a, which reads row 5, and SchCGA3bi8AB, which reads row 7.
            bookmarkNavigator.MoveToBookmark("SchCGA2b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA2c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3a");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3bi8AB");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3bi");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3bii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3biii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3biv");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3d");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3e");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[14, 4].Text).ApplyCharacterFormat(characterformat);
            // The A3 bookmarks ending in 1 read the same rows, 4 to 14, from column 5 instead of
            // column 4, so each A3 line gets one value from each of the sheet's two value columns.
            bookmarkNavigator.MoveToBookmark("SchCGA31");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[4, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3a1");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[5, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3bi8AB1");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[7, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3bi1");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[8, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3bii1");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[9, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3biii1");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[10, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3biv1");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[11, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3c1");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[12, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3d1");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[13, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3e1");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[14, 5].Text).ApplyCharacterFormat(characterformat);
            // SchCGA3eTot is computed here rather than read from the sheet. Val reads the leading
            // number of each text and treats blank text as 0. For example, 1500 in column 4 and
            // 250 in column 5 of row 14 give 1750, and a blank column 5 gives 1500.
            Amt = Conversion.Val(sprSTCG_Sheet1.Cells[14, 4].Text) + Conversion.Val(sprSTCG_Sheet1.Cells[14, 5].Text);
            bookmarkNavigator.MoveToBookmark("SchCGA3eTot");
            // Amt.ToString prints the bare double, so unlike the values around it this one carries
            // no sheet formatting, and a fractional sum keeps its decimals.
            bookmarkNavigator.InsertText(Amt.ToString()).ApplyCharacterFormat(characterformat);
            // A4 takes rows 16 to 19, split over SchCGA4a, its Before and After parts, and
            // SchCGA4b; row 15 is not copied.
            bookmarkNavigator.MoveToBookmark("SchCGA4a");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[16, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA4aBefore");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[17, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA4aAfter");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[18, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA4b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[19, 4].Text).ApplyCharacterFormat(characterformat);
            // A5a takes rows 22 to 26; rows 20 and 21 are not copied.
            bookmarkNavigator.MoveToBookmark("SchCGA5aia");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[22, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aib");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[23, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aic");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[24, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[25, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aiii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[26, 4].Text).ApplyCharacterFormat(characterformat);

            // ST5bReduction takes row 28, A5b rows 29 to 32 and A5c to A5e rows 33 to 35; row 27
            // is not copied.
            bookmarkNavigator.MoveToBookmark("ST5bReduction");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[28, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5bi");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[29, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5bii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[30, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5biii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[31, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5biv");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[32, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[33, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5d");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[34, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5e");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[35, 4].Text).ApplyCharacterFormat(characterformat);
            // A6 reads rows 38 to 42 and 45 to 53; rows 43 and 44 are not copied.
            bookmarkNavigator.MoveToBookmark("SchCGA6aia");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[38, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6aib");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[39, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6aic");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[40, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6aii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[41, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6aiii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[42, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6bi");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[45, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6bii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[46, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6biii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[47, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6biv");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[48, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[49, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6d");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[50, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6e");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[51, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6f");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[52, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6g");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[53, 4].Text).ApplyCharacterFormat(characterformat);
            // A7 and A8 read rows 55 to 63, skipping row 57. SchCGA7Total takes row 55 and SchCGA7
            // takes row 58, so the bookmark names don't follow the sheet's row order.
            bookmarkNavigator.MoveToBookmark("SchCGA7Total");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[55, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[56, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[58, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[59, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8a");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[60, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8a1");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[61, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[62, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[63, 4].Text).ApplyCharacterFormat(characterformat);
            // A9a, A9b and A10 take the raw Text of form text boxes instead of sheet cells, so
            // whatever the box holds, blank included, is inserted unchanged. B12a and B12b below
            // handle their boxes differently, through Val.
            bookmarkNavigator.MoveToBookmark("SchCGA9a");
            bookmarkNavigator.InsertText(txtSTCGNotChargeableToTaxDTAA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA9b");
            bookmarkNavigator.InsertText(txtSTCGSpecialRateIndiaDTAA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA10");
            bookmarkNavigator.InsertText(txtTotalCGSTCG.Text).ApplyCharacterFormat(characterformat);
            // The STAA group reads rows 65 to 68 of the STCG sheet. Where these values appear in
            // the document depends on where the bookmarks sit, not on the order of these calls.
            bookmarkNavigator.MoveToBookmark("STAA");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[65, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("STAA20");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[66, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("STAA30");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[67, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("STAApp");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[68, 4].Text).ApplyCharacterFormat(characterformat);

            // Section B starts with the LTCG land sheet, reading rows 2 to 4 and 6 to 14 of column
            // 4. Its extra item, SchCGB1biiwo at row 7, pushes the later rows one lower than in
            // A1, so SchCGB1e reads row 14 where SchCGA1e reads row 13.
            bookmarkNavigator.MoveToBookmark("SchCGB1ai");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1aii");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1aiii");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1bi");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[6, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1biiwo");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1bii");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1biia");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1biii");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1biv");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1c");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1d");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1e");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[14, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2a");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterformat);
            // Each of these three inserts moves to SchCGB2a, so the cell (1, 4) text and both form
            // field values are all placed at that one bookmark.
            bookmarkNavigator.MoveToBookmark("SchCGB2a");
            bookmarkNavigator.InsertText(Conversions.ToString(dblLTCGFMV11UAE2)).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2a");
            bookmarkNavigator.InsertText(Conversions.ToString(dblLTCGFMV11UAE3)).ApplyCharacterFormat(characterformat);

            // B2b to B2e read rows 2 to 5 of column 4, and the B2 bookmarks ending in 1 read rows
            // 1 to 5 of column 5, so each B2 line gets a pair of values.
            bookmarkNavigator.MoveToBookmark("SchCGB2b");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2d");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2a1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[1, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2b1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[2, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2c1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[3, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2d1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[4, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2e1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[5, 5].Text).ApplyCharacterFormat(characterformat);
            // B3 reads row 7 and rows 9 to 14 of column 4; row 8 is not copied.
            bookmarkNavigator.MoveToBookmark("SchCGB3a");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3bi8AB");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3bi");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3bii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3biii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3biv");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[14, 4].Text).ApplyCharacterFormat(characterformat);
            // B4 interleaves the two value columns: each bookmark without a suffix takes column 4,
            // and its twin ending in 1 takes column 5 of the same row, for example rows 18, 20 and
            // 22.
            bookmarkNavigator.MoveToBookmark("SchCGB4a");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[18, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4a1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[18, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4bi8AB");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[20, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4bi8AB1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[20, 5].Text).ApplyCharacterFormat(characterformat);
            // SchCGBWithIndex and SchCGBImpWithIndex take rows 21 and 23 from column 4 only; they
            // have no column 5 twin.
            bookmarkNavigator.MoveToBookmark("SchCGBWithIndex");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[21, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4bi");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[22, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4bi1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[22, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGBImpWithIndex");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[23, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4bii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[24, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4bii1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[24, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4biii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[25, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4biii1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[25, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4biv");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[26, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4biv1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[26, 5].Text).ApplyCharacterFormat(characterformat);
            // SchCGB4bvaTotal copies the total already in row 27 of the sheet; unlike SchCGA3eTot,
            // it is not recomputed here.
            bookmarkNavigator.MoveToBookmark("SchCGB4bvaTotal");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[27, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[28, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4c1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[28, 5].Text).ApplyCharacterFormat(characterformat);
            // Row 29 is not copied; SchCGB4ca to SchCGB4f take rows 30 to 33.
            bookmarkNavigator.MoveToBookmark("SchCGB4ca");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[30, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4d");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[31, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[32, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4f");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[33, 4].Text).ApplyCharacterFormat(characterformat);
            // The next bookmark jumps to row 48; rows 34 to 47 of the LTCG sheet are not read
            // anywhere in this method.
            bookmarkNavigator.MoveToBookmark("SchCGB5f");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[48, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("LT112A");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[49, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("LT112A1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[50, 4].Text).ApplyCharacterFormat(characterformat);
            // LTB6 reads row 52 and LTB61 to LTB63 read rows 55 to 57; rows 51, 53 and 54 are not
            // copied.
            bookmarkNavigator.MoveToBookmark("LTB6");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[52, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("LTB61");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[55, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("LTB62");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[56, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("LTB63");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[57, 4].Text).ApplyCharacterFormat(characterformat);
            // B7 reads rows 60 to 64 and 66 to 70 from column 4, then the same rows from column 5
            // for the twins ending in 1; row 65 is skipped in both.
            bookmarkNavigator.MoveToBookmark("SchCGB7aia");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[60, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aib");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[61, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aic");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[62, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[63, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aiii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[64, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7bi8AB");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[66, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7bi");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[67, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7bii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[68, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7biii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[69, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7biv");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[70, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aia1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[60, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aib1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[61, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aic1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[62, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aii1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[63, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aiii1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[64, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7bi8AB1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[66, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7bi1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[67, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7bii1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[68, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7biii1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[69, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7biv1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[70, 5].Text).ApplyCharacterFormat(characterformat);
            // SchCGB7c and its numbered variants c1 to c3 take rows 71 to 74 of column 4 only.
            // Here the suffix 1 does not mean column 5, unlike the twins above.
            bookmarkNavigator.MoveToBookmark("SchCGB7c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[71, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7c1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[72, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7c2");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[73, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7c3");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[74, 4].Text).ApplyCharacterFormat(characterformat);
            // SchCGB8f and its variants read rows 89 to 91; rows 75 to 88 are not read anywhere in
            // this method.
            bookmarkNavigator.MoveToBookmark("SchCGB8f");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[89, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB8f1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[90, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB8f2");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[91, 4].Text).ApplyCharacterFormat(characterformat);
            // SchCGB9aia receives the text of cell (94, 4), the same cell that chose the tick box
            // earlier, so its text is also written out here as it stands.
            bookmarkNavigator.MoveToBookmark("SchCGB9aia");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[94, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aib");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[95, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aic");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[96, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[97, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aiii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[98, 4].Text).ApplyCharacterFormat(characterformat);
            // B9b skips row 99 and reads rows 100 to 104. SchCGB9c to SchCGB9e2 then take rows 105
            // to 109 from column 4.
            bookmarkNavigator.MoveToBookmark("SchCGB9bi8AB");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[100, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9bi");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[101, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9bii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[102, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9biii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[103, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9biv");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[104, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[105, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9d");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[106, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[107, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9e1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[108, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9e2");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[109, 4].Text).ApplyCharacterFormat(characterformat);
            // The B9 twins ending in 1 read column 5 for rows 94 to 98 and 100 to 106; rows 107 to
            // 109 have no column 5 twin.
            bookmarkNavigator.MoveToBookmark("SchCGB9aia1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[94, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aib1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[95, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aic1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[96, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aii1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[97, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aiii1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[98, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9bi8AB1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[100, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9bi1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[101, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9bii1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[102, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9biii1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[103, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9biv1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[104, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9c1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[105, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9d1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[106, 5].Text).ApplyCharacterFormat(characterformat);
            // SchCGB10YesNo inserts cell (110, 4) as text; the tick-box choice earlier is driven
            // by row 94, not by this row.
            bookmarkNavigator.MoveToBookmark("SchCGB10YesNo");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[110, 4].Text).ApplyCharacterFormat(characterformat);
            // SchCGB10aTot is computed like SchCGA3eTot, as the Val sum of row 111, columns 4 and
            // 5. For example, 900 and a blank cell give 900, and two blanks give 0, which prints
            // as 0 rather than leaving the bookmark empty.
            Amt1 = Conversion.Val(sprLTCG_Sheet1.Cells[111, 4].Text) + Conversion.Val(sprLTCG_Sheet1.Cells[111, 5].Text);
            bookmarkNavigator.MoveToBookmark("SchCGB10aTot");
            bookmarkNavigator.InsertText(Amt1.ToString()).ApplyCharacterFormat(characterformat);
            // The B10b amounts read rows 112 to 114 and the SchCGB10 group reads rows 118 to 120;
            // rows 115 to 117 are not copied.
            bookmarkNavigator.MoveToBookmark("SchCGB10bAmt");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[112, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB10bAmt1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[113, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB10bAmt2");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[114, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB10");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[118, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB101");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[119, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB102");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[120, 4].Text).ApplyCharacterFormat(characterformat);
            // B11 and B12 read rows 121 to 127 in order, one bookmark per row, all from column 4.
            bookmarkNavigator.MoveToBookmark("SchCGB11");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[121, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB11a");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[122, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB11a1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[123, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB11b");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[124, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB11b1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[125, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB11c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[126, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB12");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[127, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB12a");
            // B12a and B12b pass their text boxes through Val and back to text. A blank box prints
            // 0, anything after the leading number is dropped, and 12.50 prints as 12.5.
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB12b");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB13");
            // B13 and the overall SchCGC total come straight from form text boxes, inserted
            // exactly as typed.
            bookmarkNavigator.InsertText(txtTotalLTCG.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGC");
            bookmarkNavigator.InsertText(txtTotalCG.Text).ApplyCharacterFormat(characterformat);

            // The LTBA group reads rows 128 to 130, the last LTCG sheet rows this method uses.
            bookmarkNavigator.MoveToBookmark("LTBA");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[128, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("LTBA125");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[129, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("LTBA10");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[130, 4].Text).ApplyCharacterFormat(characterformat);
            // Moving to SchCGDed54B without an insert writes nothing, and the next move replaces
            // the position, so that bookmark keeps its existing content. The same holds for
            // SchCGDed54EE below.
            bookmarkNavigator.MoveToBookmark("SchCGDed54B");
            bookmarkNavigator.MoveToBookmark("SchCGDed54D");
            // Each deduction total is the raw text of a form text box; nothing here adds up the
            // rows written into tables 73, 75, 76 and 77 earlier.
            bookmarkNavigator.InsertText(txtTotalDeduction54D.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGDed54EE");
            bookmarkNavigator.MoveToBookmark("SchCGDed54EC");
            bookmarkNavigator.InsertText(txtTotalDeduction54EC.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGDed54G");
            bookmarkNavigator.InsertText(txtTotalDeduction54G.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGDed54GA");
            bookmarkNavigator.InsertText(txtTotalDeduction54GA.Text).ApplyCharacterFormat(characterformat);
            // This is the last insert. The navigator is left at SchCGDedtotG, and the filled
            // document is left for the caller to save.
            bookmarkNavigator.MoveToBookmark("SchCGDedtotG");
            bookmarkNavigator.InsertText(txtTotalDeductClaim.Text).ApplyCharacterFormat(characterformat);
        }
    }
}
