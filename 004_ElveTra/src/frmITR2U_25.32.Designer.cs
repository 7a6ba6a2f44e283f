using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;

namespace ElveTra;

public partial class frmITR2U_25 : global::System.Windows.Forms.Form
{
    private void WordCG(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
    {
        BookmarksNavigator navigator = bookmarkNavigator;
        WCharacterFormat format = characterformat;
        WordDocument doc = document;

        void Put(string bookmark, string text)
        {
            navigator.MoveToBookmark(bookmark);
            navigator.InsertText(text).ApplyCharacterFormat(format);
        }

        void SetCell(IWTable table, int row, int column, string text)
        {
            ((WTextBody)table[row, column]).AddParagraph().AppendText(text).ApplyCharacterFormat(format);
        }

        IWTable GetTable(SheetView sheet, int tableIndex, int index, bool addRow)
        {
            IWTable table = doc.Sections[0].Tables[tableIndex];
            if (addRow && index < sheet.NonEmptyRowCount - 1)
            {
                table.AddRow(true, true);
            }
            return table;
        }

        void PutColumnTotals(SheetView sheet, int[] rows, string[] bookmarks)
        {
            double[] totals = new double[rows.Length];
            int lastColumn = sheet.ColumnCount - 1;
            for (int column = 4; column <= lastColumn; column++)
            {
                for (int k = 0; k < rows.Length; k++)
                {
                    totals[k] += Conversion.Val(sheet.Cells[rows[k], column].Text);
                }
            }
            for (int k = 0; k < rows.Length; k++)
            {
                Put(bookmarks[k], totals[k].ToString());
            }
        }

        void FillSerialTable(SheetView sheet, int tableIndex, int rowOffset, int columnCount)
        {
            int lastRow = sheet.NonEmptyRowCount - 1;
            for (int row = 0; row <= lastRow; row++)
            {
                int tableRow = row + rowOffset;
                IWTable table = GetTable(sheet, tableIndex, row, true);
                SetCell(table, tableRow, 0, (row + 1).ToString());
                for (int column = 0; column < columnCount; column++)
                {
                    SetCell(table, tableRow, column + 1, sheet.Cells[row, column].Text);
                }
            }
        }

        void FillDeductionTable(SheetView sheet, int tableIndex)
        {
            int lastRow = sheet.NonEmptyRowCount - 1;
            for (int row = 0; row <= lastRow; row++)
            {
                int tableRow = row + 2;
                IWTable table = GetTable(sheet, tableIndex, row, true);
                SetCell(table, tableRow, 0, (row + 1).ToString());
                SetCell(table, tableRow, 1, sheet.Cells[row, 0].Text);
                SetCell(table, tableRow, 2, sheet.Cells[row, 1].Text);
                SetCell(table, tableRow, 3, sheet.Cells[row, 2].Text);
                SetCell(table, tableRow, 4, sheet.Cells[row, 3].Text);
                SetCell(table, tableRow, 8, sheet.Cells[row, 4].Text);
                SetCell(table, tableRow, 5, sheet.Cells[row, 5].Text);
                SetCell(table, tableRow, 6, sheet.Cells[row, 6].Text);
                SetCell(table, tableRow, 7, sheet.Cells[row, 7].Text);
            }
        }

        PutColumnTotals(sprSTCGLand_Sheet1,
            new[] { 2, 3, 4, 6, 7, 8, 9, 10, 11, 12 },
            new[] { "SchCGA1a1", "SchCGA1a2", "SchCGA1a3", "SchCGA1b1", "SchCGA1b2", "SchCGA1b3", "SchCGA1b4", "SchCGA1c", "SchCGA1d", "SchCGA1e" });

        int lastBuyer = sprSTCGBuyer_Sheet1.NonEmptyRowCount - 1;
        for (int row = 0; row <= lastBuyer; row++)
        {
            int tableRow = row + 1;
            IWTable table = GetTable(sprSTCGBuyer_Sheet1, 13, row, true);
            SetCell(table, tableRow, 0, (row + 1).ToString());
            SetCell(table, tableRow, 1, sprSTCGBuyer_Sheet1.Cells[row, 1].Text);
            SetCell(table, tableRow, 2, sprSTCGBuyer_Sheet1.Cells[row, 2].Text);
            SetCell(table, tableRow, 3, sprSTCGBuyer_Sheet1.Cells[row, 4].Text);
            SetCell(table, tableRow, 4, sprSTCGBuyer_Sheet1.Cells[row, 5].Text);
            SetCell(table, tableRow, 5, sprSTCGBuyer_Sheet1.Cells[row, 6].Text);
            SetCell(table, tableRow, 6, sprSTCGBuyer_Sheet1.Cells[row, 7].Text);
            SetCell(table, tableRow, 7, sprSTCGBuyer_Sheet1.Cells[row, 8].Text);
        }

        Put("SchCG2a", sprSTCG_Sheet1.Cells[2, 4].Text);
        Put("SchCG2b1", sprSTCG_Sheet1.Cells[4, 4].Text);
        Put("SchCG2b2", sprSTCG_Sheet1.Cells[5, 4].Text);
        Put("SchCG2b3", sprSTCG_Sheet1.Cells[6, 4].Text);
        Put("SchCG2b4", sprSTCG_Sheet1.Cells[7, 4].Text);
        Put("SchCG2c", sprSTCG_Sheet1.Cells[8, 4].Text);
        Put("SchCG2d", sprSTCG_Sheet1.Cells[9, 4].Text);
        Put("SchCG2anew", sprSTCG_Sheet1.Cells[2, 5].Text);
        Put("SchCG2b1new", sprSTCG_Sheet1.Cells[4, 5].Text);
        Put("SchCG2b2new", sprSTCG_Sheet1.Cells[5, 5].Text);
        Put("SchCG2b3new", sprSTCG_Sheet1.Cells[6, 5].Text);
        Put("SchCG2b4new", sprSTCG_Sheet1.Cells[7, 5].Text);
        Put("SchCG2cnew", sprSTCG_Sheet1.Cells[8, 5].Text);
        Put("SchCG2dnew", sprSTCG_Sheet1.Cells[9, 5].Text);
        Put("SchCGA2e", sprSTCG_Sheet1.Cells[10, 4].Text);
        Put("SchCGA3a", sprSTCG_Sheet1.Cells[12, 4].Text);
        Put("SchCGA3ai", sprSTCG_Sheet1.Cells[13, 4].Text);
        Put("SchCGA3aii", sprSTCG_Sheet1.Cells[14, 4].Text);
        Put("SchCGA3b", sprSTCG_Sheet1.Cells[15, 4].Text);
        Put("SchCG4a1a", sprSTCG_Sheet1.Cells[18, 4].Text);
        Put("SchCG4a1b", sprSTCG_Sheet1.Cells[19, 4].Text);
        Put("SchCG4a1c", sprSTCG_Sheet1.Cells[20, 4].Text);
        Put("SchCG4a2", sprSTCG_Sheet1.Cells[21, 4].Text);
        Put("SchCG4a3", sprSTCG_Sheet1.Cells[22, 4].Text);
        Put("SchCG4b1", sprSTCG_Sheet1.Cells[24, 4].Text);
        Put("SchCG4b2", sprSTCG_Sheet1.Cells[25, 4].Text);
        Put("SchCG4b3", sprSTCG_Sheet1.Cells[26, 4].Text);
        Put("SchCG4b4", sprSTCG_Sheet1.Cells[27, 4].Text);
        Put("SchCG4c", sprSTCG_Sheet1.Cells[28, 4].Text);
        Put("SchCG4d", sprSTCG_Sheet1.Cells[29, 4].Text);
        Put("SchCGA4e", sprSTCG_Sheet1.Cells[30, 4].Text);
        Put("SchCGA5a1a", sprSTCG_Sheet1.Cells[33, 4].Text);
        Put("SchCGA5a1b", sprSTCG_Sheet1.Cells[34, 4].Text);
        Put("SchCGA5a1c", sprSTCG_Sheet1.Cells[35, 4].Text);
        Put("SchCGA5a2", sprSTCG_Sheet1.Cells[36, 4].Text);
        Put("SchCGA5a3", sprSTCG_Sheet1.Cells[37, 4].Text);
        Put("SchCGA5b1", sprSTCG_Sheet1.Cells[39, 4].Text);
        Put("SchCGA5b2", sprSTCG_Sheet1.Cells[40, 4].Text);
        Put("SchCGA5b3", sprSTCG_Sheet1.Cells[41, 4].Text);
        Put("SchCGA5b4", sprSTCG_Sheet1.Cells[42, 4].Text);
        Put("SchCGA5c", sprSTCG_Sheet1.Cells[43, 4].Text);
        Put("SchCGA5d", sprSTCG_Sheet1.Cells[44, 4].Text);
        Put("SchCGA5e", sprSTCG_Sheet1.Cells[45, 4].Text);

        string stcgOption = sprSTCG_Sheet1.Cells[48, 4].Text;
        if (stcgOption == "Yes")
        {
            Put("SchCGA6aYes", "√");
        }
        else if (stcgOption == "No")
        {
            Put("SchCGA6aNo", "√");
        }
        else if (stcgOption == "NA")
        {
            Put("SchCGA6aNotAPP", "√");
        }

        FillSerialTable(sprSTCG1_Sheet1, 15, 2, 5);

        Put("SchCG6b", sprSTCG_Sheet1.Cells[50, 4].Text);
        Put("SchCGA6TotAmt", sprSTCG_Sheet1.Cells[50, 4].Text);
        Put("SchCGA7", sprSTCG_Sheet1.Cells[52, 4].Text);
        Put("SchCGA7a", sprSTCG_Sheet1.Cells[53, 4].Text);
        Put("SchCGA7a2", sprSTCG_Sheet1.Cells[54, 4].Text);
        Put("SchCGA7b", sprSTCG_Sheet1.Cells[55, 4].Text);
        Put("SchCGA7c", sprSTCG_Sheet1.Cells[56, 4].Text);
        Put("SchCGA8a", txtSTCGNotChargeableToTaxDTAA.Text);
        Put("SchCGA8b", txtSTCGSpecialRateIndiaDTAA.Text);
        Put("SchCGAA", sprSTCG_Sheet1.Cells[58, 4].Text);
        Put("SchCGA9", txtTotalCGSTCG.Text);

        int lastStcg2 = sprSTCG2_Sheet1.NonEmptyRowCount - 1;
        for (int row = 0; row <= lastStcg2; row++)
        {
            int tableRow = row + 3;
            IWTable table = GetTable(sprSTCG2_Sheet1, 17, row, true);
            SetCell(table, tableRow, 0, (row + 1).ToString());
            SetCell(table, tableRow, 1, sprSTCG2_Sheet1.Cells[row, 0].Text);
            SetCell(table, tableRow, 2, sprSTCG2_Sheet1.Cells[row, 1].Text);
            SetCell(table, tableRow, 3, sprSTCG2_Sheet1.Cells[row, 2].Text);
            SetCell(table, tableRow, 4, sprSTCG2_Sheet1.Cells[row, 4].Text);
            SetCell(table, tableRow, 5, sprSTCG2_Sheet1.Cells[row, 5].Text);
            SetCell(table, tableRow, 6, sprSTCG2_Sheet1.Cells[row, 6].Text);
            SetCell(table, tableRow, 7, sprSTCG2_Sheet1.Cells[row, 7].Text);
            SetCell(table, tableRow, 8, sprSTCG2_Sheet1.Cells[row, 8].Text);
            SetCell(table, tableRow, 9, sprSTCG2_Sheet1.Cells[row, 9].Text);
        }

        PutColumnTotals(sprLTCGLand_Sheet1,
            new[] { 2, 3, 4, 7, 6, 8, 9, 10, 10, 12, 12, 14, 15, 16, 18, 19, 20 },
            new[] { "SchCGB1a1", "SchCGB1a2", "SchCGB1a3", "SchCGB1b12", "SchCGB1b1", "SchCGB1b2", "SchCGB1b3", "SchCGB1b4", "SchCGB1b4a", "SchCGB1ca", "SchCGB1c", "SchCGB1d", "SchCGB1e", "SchCGB1ea", "SchCGB1eia", "SchCGB1eib", "SchCGB1eii" });

        int lastLtcgBuyer = sprLTCGBuyer_Sheet1.NonEmptyRowCount - 1;
        for (int row = 0; row <= lastLtcgBuyer; row++)
        {
            int tableRow = row + 1;
            IWTable table = GetTable(sprLTCGBuyer_Sheet1, 19, row, true);
            SetCell(table, tableRow, 0, (row + 1).ToString());
            for (int column = 1; column <= 8; column++)
            {
                SetCell(table, tableRow, column, sprLTCGBuyer_Sheet1.Cells[row, column].Text);
            }
        }

        Put("SchCGB2a", sprLTCG_Sheet1.Cells[1, 4].Text);
        Put("SchCGB2b1", sprLTCG_Sheet1.Cells[3, 4].Text);
        Put("SchCGB2b2", sprLTCG_Sheet1.Cells[4, 4].Text);
        Put("SchCGB2b3", sprLTCG_Sheet1.Cells[5, 4].Text);
        Put("SchCGB2b4", sprLTCG_Sheet1.Cells[6, 4].Text);
        Put("SchCGB2c", sprLTCG_Sheet1.Cells[7, 4].Text);
        Put("SchCGB2d", sprLTCG_Sheet1.Cells[8, 4].Text);
        Put("SchCGB2e", sprLTCG_Sheet1.Cells[9, 4].Text);
        Put("SchCG3ai", sprLTCG_Sheet1.Cells[11, 4].Text);
        Put("SchCGB3b1", sprLTCG_Sheet1.Cells[13, 4].Text);
        Put("SchCGB3b1ia", sprLTCG_Sheet1.Cells[14, 4].Text);
        Put("SchCGB3b2", sprLTCG_Sheet1.Cells[15, 4].Text);
        Put("SchCGB3b2iia", sprLTCG_Sheet1.Cells[16, 4].Text);
        Put("SchCGB3b3", sprLTCG_Sheet1.Cells[17, 4].Text);
        Put("SchCGB3b4", sprLTCG_Sheet1.Cells[18, 4].Text);
        Put("SchCGB3b4a", sprLTCG_Sheet1.Cells[19, 4].Text);
        Put("SchCGB3c", sprLTCG_Sheet1.Cells[20, 4].Text);
        Put("SchCGB3ca", sprLTCG_Sheet1.Cells[21, 4].Text);
        Put("SchCGB3d", sprLTCG_Sheet1.Cells[22, 4].Text);
        Put("SchCGB3aii", sprLTCG_Sheet1.Cells[11, 5].Text);
        Put("SchCGB3b1ii", sprLTCG_Sheet1.Cells[13, 5].Text);
        Put("SchCGB3b1iia", sprLTCG_Sheet1.Cells[14, 5].Text);
        Put("SchCGB3b2ii", sprLTCG_Sheet1.Cells[15, 5].Text);
        Put("SchCGB3b2iiaii", sprLTCG_Sheet1.Cells[16, 5].Text);
        Put("SchCGB3b3ii", sprLTCG_Sheet1.Cells[17, 5].Text);
        Put("SchCGB3b4ii", sprLTCG_Sheet1.Cells[18, 5].Text);
        Put("SchCGB3b4aii", sprLTCG_Sheet1.Cells[19, 5].Text);
        Put("SchCGB3cii", sprLTCG_Sheet1.Cells[20, 5].Text);
        Put("SchCGB3ciia", sprLTCG_Sheet1.Cells[21, 5].Text);
        Put("SchCGB3dii", sprLTCG_Sheet1.Cells[22, 5].Text);
        Put("SchCGB3e", sprLTCG_Sheet1.Cells[23, 4].Text);
        Put("SchCGB3ei", sprLTCG_Sheet1.Cells[24, 4].Text);
        Put("SchCGB3eii", sprLTCG_Sheet1.Cells[25, 4].Text);
        Put("SchCGB3ea", sprLTCG_Sheet1.Cells[26, 4].Text);
        Put("SchCGB3f", sprLTCG_Sheet1.Cells[27, 4].Text);
        Put("SchCGB3g", sprLTCG_Sheet1.Cells[28, 4].Text);
        Put("SchCGB3h", sprLTCG_Sheet1.Cells[29, 4].Text);
        Put("SchCG3ii3ai", sprLTCG_Sheet1.Cells[31, 4].Text);
        Put("SchCG3ii3bi", sprLTCG_Sheet1.Cells[33, 4].Text);
        Put("SchCG3ii3bii", sprLTCG_Sheet1.Cells[34, 4].Text);
        Put("SchCG3ii3biii", sprLTCG_Sheet1.Cells[35, 4].Text);
        Put("SchCG3ii3biv", sprLTCG_Sheet1.Cells[36, 4].Text);
        Put("SchCG3ii3c", sprLTCG_Sheet1.Cells[37, 4].Text);
        Put("SchCG3ii3d", sprLTCG_Sheet1.Cells[38, 4].Text);
        Put("SchCG3ii3aii", sprLTCG_Sheet1.Cells[31, 5].Text);
        Put("SchCG3ii3bi2", sprLTCG_Sheet1.Cells[33, 5].Text);
        Put("SchCG3ii3bii2", sprLTCG_Sheet1.Cells[34, 5].Text);
        Put("SchCG3ii3biii2", sprLTCG_Sheet1.Cells[35, 5].Text);
        Put("SchCG3ii3biv2", sprLTCG_Sheet1.Cells[36, 5].Text);
        Put("SchCG3ii3c2", sprLTCG_Sheet1.Cells[37, 5].Text);
        Put("SchCG3ii3d2", sprLTCG_Sheet1.Cells[38, 5].Text);
        Put("SchCG3ii3e", sprLTCG_Sheet1.Cells[39, 4].Text);
        Put("SchCG3ii3ei", sprLTCG_Sheet1.Cells[40, 4].Text);
        Put("SchCG3ii3eii", sprLTCG_Sheet1.Cells[41, 4].Text);
        Put("SchCGB4a", sprLTCG_Sheet1.Cells[53, 4].Text);
        Put("SchCGB4ai", sprLTCG_Sheet1.Cells[55, 4].Text);
        Put("SchCGB4aii", sprLTCG_Sheet1.Cells[56, 4].Text);
        Put("SchCGB4b", sprLTCG_Sheet1.Cells[57, 4].Text);
        Put("SchCGB4bi", sprLTCG_Sheet1.Cells[58, 4].Text);
        Put("SchCGB4bii", sprLTCG_Sheet1.Cells[59, 4].Text);
        Put("SchCGB4c", sprLTCG_Sheet1.Cells[60, 4].Text);
        Put("SchCGB4ci", sprLTCG_Sheet1.Cells[61, 4].Text);
        Put("SchCGB4cii", sprLTCG_Sheet1.Cells[62, 4].Text);
        Put("SchCGB5a", sprLTCG_Sheet1.Cells[64, 4].Text);
        Put("SchCGB5ai", sprLTCG_Sheet1.Cells[65, 4].Text);
        Put("SchCGB5aii", sprLTCG_Sheet1.Cells[66, 4].Text);
        Put("SchCGB5aiii", sprLTCG_Sheet1.Cells[67, 4].Text);
        Put("SchCGB5b", sprLTCG_Sheet1.Cells[68, 4].Text);
        Put("SchCGB5bi", sprLTCG_Sheet1.Cells[69, 4].Text);
        Put("SchCGB5bii", sprLTCG_Sheet1.Cells[70, 4].Text);
        Put("SchCGB5biii", sprLTCG_Sheet1.Cells[71, 4].Text);
        Put("SchCGB5c", sprLTCG_Sheet1.Cells[72, 4].Text);
        Put("SchCGB5ci", sprLTCG_Sheet1.Cells[73, 4].Text);
        Put("SchCGB5cii", sprLTCG_Sheet1.Cells[74, 4].Text);
        Put("SchCGB5ciii", sprLTCG_Sheet1.Cells[75, 4].Text);
        Put("SchCGB6a1a", sprLTCG_Sheet1.Cells[78, 4].Text);
        Put("SchCGB6a1b", sprLTCG_Sheet1.Cells[79, 4].Text);
        Put("SchCGB6a1c", sprLTCG_Sheet1.Cells[80, 4].Text);
        Put("SchCGB6a2", sprLTCG_Sheet1.Cells[81, 4].Text);
        Put("SchCGB6a3", sprLTCG_Sheet1.Cells[82, 4].Text);
        Put("SchCGB6b1", sprLTCG_Sheet1.Cells[84, 4].Text);
        Put("SchCGB6b2", sprLTCG_Sheet1.Cells[85, 4].Text);
        Put("SchCGB6b3", sprLTCG_Sheet1.Cells[86, 4].Text);
        Put("SchCGB6b4", sprLTCG_Sheet1.Cells[87, 4].Text);
        Put("SchCGB6c", sprLTCG_Sheet1.Cells[88, 4].Text);
        Put("SchCGB6d", sprLTCG_Sheet1.Cells[89, 4].Text);
        Put("SchCGB6a2a", sprLTCG_Sheet1.Cells[78, 5].Text);
        Put("SchCGB6a2b", sprLTCG_Sheet1.Cells[79, 5].Text);
        Put("SchCGB6a2c", sprLTCG_Sheet1.Cells[80, 5].Text);
        Put("SchCGB6aii2", sprLTCG_Sheet1.Cells[81, 5].Text);
        Put("SchCGB6aii3", sprLTCG_Sheet1.Cells[82, 5].Text);
        Put("SchCGB6b1ii", sprLTCG_Sheet1.Cells[84, 5].Text);
        Put("SchCGB6b2ii", sprLTCG_Sheet1.Cells[85, 5].Text);
        Put("SchCGB6b3ii", sprLTCG_Sheet1.Cells[86, 5].Text);
        Put("SchCGB6b4ii", sprLTCG_Sheet1.Cells[87, 5].Text);
        Put("SchCGB6cii", sprLTCG_Sheet1.Cells[88, 5].Text);
        Put("SchCGB6dii", sprLTCG_Sheet1.Cells[89, 5].Text);
        Put("SchCGB6e", sprLTCG_Sheet1.Cells[90, 4].Text);
        Put("SchCGB6ei", sprLTCG_Sheet1.Cells[91, 4].Text);
        Put("SchCGB6eii", sprLTCG_Sheet1.Cells[92, 4].Text);
        Put("SchCGB6eiii", sprLTCG_Sheet1.Cells[93, 4].Text);
        Put("SchCGB7a", sprLTCG_Sheet1.Cells[105, 4].Text);
        Put("SchCGB7ai", sprLTCG_Sheet1.Cells[107, 4].Text);
        Put("SchCGB7aii", sprLTCG_Sheet1.Cells[108, 4].Text);
        Put("SchCGB7b", sprLTCG_Sheet1.Cells[109, 4].Text);
        Put("SchCGB7bi", sprLTCG_Sheet1.Cells[110, 4].Text);
        Put("SchCGB7bii", sprLTCG_Sheet1.Cells[111, 4].Text);
        Put("SchCGB7c", sprLTCG_Sheet1.Cells[112, 4].Text);
        Put("SchCGB7ci", sprLTCG_Sheet1.Cells[113, 4].Text);
        Put("SchCGB7cii", sprLTCG_Sheet1.Cells[114, 4].Text);
        Put("SchCGB8a", sprLTCG_Sheet1.Cells[116, 4].Text);
        Put("SchCGB8ai", sprLTCG_Sheet1.Cells[117, 4].Text);
        Put("SchCGB8aii", sprLTCG_Sheet1.Cells[118, 4].Text);
        Put("SchCGB8b", sprLTCG_Sheet1.Cells[119, 4].Text);
        Put("SchCGB8bi", sprLTCG_Sheet1.Cells[120, 4].Text);
        Put("SchCGB8bii", sprLTCG_Sheet1.Cells[121, 4].Text);
        Put("SchCGB8c", sprLTCG_Sheet1.Cells[122, 4].Text);
        Put("SchCGB8ci", sprLTCG_Sheet1.Cells[123, 4].Text);
        Put("SchCGB8cii", sprLTCG_Sheet1.Cells[124, 4].Text);
        Put("SchLTCG9a1a", sprLTCG_Sheet1.Cells[127, 4].Text);
        Put("SchLTCG9a1b", sprLTCG_Sheet1.Cells[128, 4].Text);
        Put("SchLTCG9a1c", sprLTCG_Sheet1.Cells[129, 4].Text);
        Put("SchLTCG9a2", sprLTCG_Sheet1.Cells[130, 4].Text);
        Put("SchLTCG9a3", sprLTCG_Sheet1.Cells[131, 4].Text);
        Put("SchLTCG9b1", sprLTCG_Sheet1.Cells[133, 4].Text);
        Put("SchLTCG9b2", sprLTCG_Sheet1.Cells[134, 4].Text);
        Put("SchLTCG9b3", sprLTCG_Sheet1.Cells[135, 4].Text);
        Put("SchLTCG9b4", sprLTCG_Sheet1.Cells[136, 4].Text);
        Put("SchLTCG9c", sprLTCG_Sheet1.Cells[137, 4].Text);
        Put("SchLTCG9d", sprLTCG_Sheet1.Cells[138, 4].Text);
        Put("SchLTCG9a1aii", sprLTCG_Sheet1.Cells[127, 5].Text);
        Put("SchLTCG9a1bii", sprLTCG_Sheet1.Cells[128, 5].Text);
        Put("SchLTCG9a1cii", sprLTCG_Sheet1.Cells[129, 5].Text);
        Put("SchLTCG9a2ii", sprLTCG_Sheet1.Cells[130, 5].Text);
        Put("SchLTCG9a3ii", sprLTCG_Sheet1.Cells[131, 5].Text);
        Put("SchLTCG9b1ii", sprLTCG_Sheet1.Cells[133, 5].Text);
        Put("SchLTCG9b2ii", sprLTCG_Sheet1.Cells[134, 5].Text);
        Put("SchLTCG9b3ii", sprLTCG_Sheet1.Cells[135, 5].Text);
        Put("SchLTCG9b4ii", sprLTCG_Sheet1.Cells[136, 5].Text);
        Put("SchLTCG9cii", sprLTCG_Sheet1.Cells[137, 5].Text);
        Put("SchLTCG9dii", sprLTCG_Sheet1.Cells[138, 5].Text);
        Put("SchLTCG9e", sprLTCG_Sheet1.Cells[139, 4].Text);
        Put("SchLTCG9ei", sprLTCG_Sheet1.Cells[140, 4].Text);
        Put("SchLTCG9eii", sprLTCG_Sheet1.Cells[141, 4].Text);

        string ltcgOption = sprLTCG_Sheet1.Cells[142, 4].Text;
        if (ltcgOption == "Yes")
        {
            Put("SchLTCG10aYes", "v");
        }
        else if (ltcgOption == "No")
        {
            Put("SchLTCG10aNo", "v");
        }
        else if (ltcgOption == "NA")
        {
            Put("SchLTCG10aNA", "v");
        }

        int lastDeduct7 = sprDeduct7_Sheet1.NonEmptyRowCount - 1;
        for (int row = 0; row <= lastDeduct7; row++)
        {
            int tableRow = row + 2;
            IWTable table = GetTable(sprDeduct7_Sheet1, 23, row, true);
            SetCell(table, tableRow, 3, FormatRoman(row + 1, 2));
            for (int column = 0; column <= 4; column++)
            {
                SetCell(table, tableRow, column + 4, sprDeduct7_Sheet1.Cells[row, column].Text);
            }
        }

        Put("SchLTCG10B", sprLTCG_Sheet1.Cells[144, 4].Text);
        Put("SchLTCG10Bi", sprLTCG_Sheet1.Cells[145, 4].Text);
        Put("SchLTCG10Bii", sprLTCG_Sheet1.Cells[146, 4].Text);
        Put("SchLTCG10Totamt", sprLTCG_Sheet1.Cells[147, 4].Text);
        Put("SchLTCG10Totamti", sprLTCG_Sheet1.Cells[148, 4].Text);
        Put("SchLTCG10Totamtii", sprLTCG_Sheet1.Cells[149, 4].Text);
        Put("SchLTCGB11", sprLTCG_Sheet1.Cells[150, 4].Text);
        Put("SchLTCGB11a", sprLTCG_Sheet1.Cells[151, 4].Text);
        Put("SchLTCGB11a1", sprLTCG_Sheet1.Cells[152, 4].Text);
        Put("SchLTCGB11a2", sprLTCG_Sheet1.Cells[153, 4].Text);
        Put("SchLTCGB11a21", sprLTCG_Sheet1.Cells[154, 4].Text);
        Put("SchLTCGB11b", sprLTCG_Sheet1.Cells[155, 4].Text);
        Put("SchLTCGB12a", Conversions.ToString(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text)));
        Put("SchLTCGB12b", Conversions.ToString(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text)));
        Put("SchLTCGBA", sprLTCG_Sheet1.Cells[157, 4].Text);
        Put("SchLTCGB13", txtTotalLTCG.Text);
        Put("SchLTCGC", txtTotalCG.Text);
        Put("SchCGc2", txttotVDA.Text);
        Put("SchCGc3", txtCGC3.Text);

        int lastDeduct8 = sprDeduct8_Sheet1.NonEmptyRowCount - 1;
        for (int row = 0; row <= lastDeduct8; row++)
        {
            int tableRow = row + 2;
            IWTable table = GetTable(sprDeduct8_Sheet1, 25, row, true);
            SetCell(table, tableRow, 2, FormatRoman(row + 1, 2));
            SetCell(table, tableRow, 3, sprDeduct8_Sheet1.Cells[row, 0].Text);
            SetCell(table, tableRow, 4, sprDeduct8_Sheet1.Cells[row, 1].Text);
            SetCell(table, tableRow, 5, sprDeduct8_Sheet1.Cells[row, 2].Text + " " + sprDeduct8_Sheet1.Cells[row, 3].Text);
            for (int column = 4; column <= 9; column++)
            {
                SetCell(table, tableRow, column + 2, sprDeduct8_Sheet1.Cells[row, column].Text);
            }
        }

        FillDeductionTable(sprCGDeduction54_Sheet1, 28);
        Put("SchCGDed54", txtTotalDeduction54.Text);

        FillDeductionTable(sprCGDeduction54B_Sheet1, 29);
        Put("SchCGDed54B", txtTotalDeduction54B.Text);

        FillSerialTable(sprCGDeduction54EC_Sheet1, 30, 2, 4);
        Put("SchCGDed54EC", txtTotalDeduction54EC.Text);

        FillDeductionTable(sprCGDeduction54F_Sheet1, 31);
        Put("SchCGDed54F", txtTotalDeduction54F.Text);

        FillSerialTable(sprCGDeduction115F_Sheet1, 33, 2, 4);
        Put("SchCGDed115F", txtTotalDeduction115F.Text);
        Put("SchCGGTotDed", txtTotalDeductClaim.Text);

        int lastSetOff = sprCGSetOffLOsses_Sheet1.NonEmptyRowCount - 1;
        for (int row = 0; row <= lastSetOff; row++)
        {
            int tableRow = row + 4;
            IWTable table = GetTable(sprCGSetOffLOsses_Sheet1, 35, row, false);
            for (int column = 2; column <= 12; column++)
            {
                SetCell(table, tableRow, column + 2, sprCGSetOffLOsses_Sheet1.Cells[row, column].Text);
            }
        }

        int lastSetOffCurrentYear = sprSetOffCY_Sheet1.NonEmptyRowCount - 1;
        for (int row = 0; row <= lastSetOffCurrentYear; row++)
        {
            int tableRow = row + 2;
            IWTable table = GetTable(sprSetOffCY_Sheet1, 37, row, true);
            for (int column = 1; column <= 5; column++)
            {
                SetCell(table, tableRow, column + 2, sprSetOffCY_Sheet1.Cells[row, column].Text);
            }
        }
    }
}
