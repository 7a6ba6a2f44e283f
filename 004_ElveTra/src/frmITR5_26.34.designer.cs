using System;
using System.Resources;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR5_26 : Form
	{
        private void WordCG(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            Syncfusion.DocIO.DLS.IWTable table;
            int loopTo = dtSTCG_Land.Rows.Count - 1;
            for (i = 0; i <= loopTo; i++)
            {
                j = i + 1;
                table = (Syncfusion.DocIO.DLS.IWTable)document.Sections[0].Tables[59];
                if (i < dtSTCG_Land.Rows.Count - 1)
                {
                    table.AddRow(true, true);
                }
                (table[j, 0] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(Conversion.Str(i + 1).Trim()).ApplyCharacterFormat(characterformat);
                (table[j, 1] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col1"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 2] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col2"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 3] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col3"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 4] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col4"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 5] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col5"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 6] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col6"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 7] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col7"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 8] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col8"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 9] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtSTCG_Land.Rows[i]["Col9"].ToString()).ApplyCharacterFormat(characterformat);
            }
            // STCG (Deemed)
            int loopTo1 = dtSTCG_DeemedCG.Rows.Count - 1;
            for (i = 0; i <= loopTo1; i++)
            {
                j = i + 2;
                table = (Syncfusion.DocIO.DLS.IWTable)document.Sections[0].Tables[61];
                if (i < dtSTCG_DeemedCG.Rows.Count - 1)
                {
                    table.AddRow(true, true);
                }
                (table[j, 3] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(Conversion.Str(i + 1).Trim()).ApplyCharacterFormat(characterformat);
                (table[j, 4] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtSTCG_DeemedCG.Rows[i]["Col1"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 5] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtSTCG_DeemedCG.Rows[i]["Col2"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 6] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtSTCG_DeemedCG.Rows[i]["Col3"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 7] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtSTCG_DeemedCG.Rows[i]["Col4"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 8] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtSTCG_DeemedCG.Rows[i]["Col5"].ToString()).ApplyCharacterFormat(characterformat);
            }

            // LTCG
            int loopTo2 = dtLTCG_Land.Rows.Count - 1;
            for (i = 0; i <= loopTo2; i++)
            {
                j = i + 1;
                table = (Syncfusion.DocIO.DLS.IWTable)document.Sections[0].Tables[65];
                if (i < dtLTCG_Land.Rows.Count - 1)
                {
                    table.AddRow(true, true);
                }
                (table[j, 0] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(Conversion.Str(i + 1).Trim()).ApplyCharacterFormat(characterformat);
                (table[j, 1] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col1"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 2] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col2"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 3] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col3"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 4] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col4"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 5] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col5"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 6] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col6"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 7] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col7"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 8] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col8"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 9] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtLTCG_Land.Rows[i]["Col9"].ToString()).ApplyCharacterFormat(characterformat);
            }
            // LTCG (Deemed)
            int loopTo3 = dtLTCG_DeemedInc.Rows.Count - 1;
            for (i = 0; i <= loopTo3; i++)
            {
                j = i + 1;
                table = (Syncfusion.DocIO.DLS.IWTable)document.Sections[0].Tables[67];
                if (i < dtLTCG_DeemedInc.Rows.Count - 1)
                {
                    table.AddRow(true, true);
                }
                (table[j, 1] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(Conversion.Str(i + 1).Trim()).ApplyCharacterFormat(characterformat);
                (table[j, 2] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtLTCG_DeemedInc.Rows[i]["Col1"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 3] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtLTCG_DeemedInc.Rows[i]["Col2"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 4] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtLTCG_DeemedInc.Rows[i]["Col3"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 5] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtLTCG_DeemedInc.Rows[i]["Col4"].ToString()).ApplyCharacterFormat(characterformat);
                (table[j, 6] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(dtLTCG_DeemedInc.Rows[i]["Col5"].ToString()).ApplyCharacterFormat(characterformat);
            }
            int loopTo4 = sprDeduct9_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo4; i++)
            {
                j = i + 2;
                table = (Syncfusion.DocIO.DLS.IWTable)document.Sections[0].Tables[69];
                if (i < sprDeduct9_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                (table[j, 0] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(Conversion.Str(i + 1).Trim()).ApplyCharacterFormat(characterformat);
                (table[j, 1] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                (table[j, 2] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                (table[j, 3] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 2].Text + " " + sprDeduct9_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                (table[j, 4] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                (table[j, 5] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                (table[j, 6] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                (table[j, 7] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                (table[j, 8] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                (table[j, 9] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprDeduct9_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
            }
            int loopTo5 = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo5; i++)
            {
                j = i + 2;
                table = (Syncfusion.DocIO.DLS.IWTable)document.Sections[0].Tables[73];
                if (i < sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                (table[j, 0] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(Conversion.Str(i + 1).Trim()).ApplyCharacterFormat(characterformat);
                (table[j, 1] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                (table[j, 2] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                (table[j, 3] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                (table[j, 4] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                (table[j, 5] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                (table[j, 6] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                (table[j, 7] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                (table[j, 8] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54D_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            }
            int loopTo6 = sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo6; i++)
            {
                j = i + 2;
                table = (Syncfusion.DocIO.DLS.IWTable)document.Sections[0].Tables[75];
                if (i < sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                (table[j, 0] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(Conversion.Str(i + 1).Trim()).ApplyCharacterFormat(characterformat);
                (table[j, 1] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                (table[j, 2] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                (table[j, 3] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                (table[j, 4] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
            }

            int loopTo7 = sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo7; i++)
            {
                j = i + 2;
                table = (Syncfusion.DocIO.DLS.IWTable)document.Sections[0].Tables[76];
                if (i < sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                (table[j, 0] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(Conversion.Str(i + 1).Trim()).ApplyCharacterFormat(characterformat);
                (table[j, 1] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                (table[j, 2] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                (table[j, 3] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                (table[j, 4] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                (table[j, 5] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                (table[j, 6] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                (table[j, 7] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                (table[j, 8] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54G_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            }
            int loopTo8 = sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo8; i++)
            {
                j = i + 2;
                table = (Syncfusion.DocIO.DLS.IWTable)document.Sections[0].Tables[77];
                if (i < sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                (table[j, 0] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(Conversion.Str(i + 1).Trim()).ApplyCharacterFormat(characterformat);
                (table[j, 1] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                (table[j, 2] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                (table[j, 3] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                (table[j, 4] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                (table[j, 5] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                (table[j, 6] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                (table[j, 7] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                (table[j, 8] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            }
            // setoff copy
            int loopTo9 = sprCGSetOffLOsses_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo9; i++)
            {
                j = i + 4;
                table = (Syncfusion.DocIO.DLS.IWTable)document.Sections[0].Tables[79];
                (table[j, 4] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                (table[j, 5] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);  // C
                (table[j, 6] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat); // D
                (table[j, 7] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);  // E
                (table[j, 8] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);  // F
                (table[j, 9] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);  // G
                (table[j, 10] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);  // H
                (table[j, 11] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);  // I
                (table[j, 12] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);  // J
            }
            // setoff current year
            int loopTo10 = sprSetOffCY_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo10; i++)
            {
                j = i + 2;
                table = (Syncfusion.DocIO.DLS.IWTable)document.Sections[0].Tables[81];
                (table[j, 2] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                (table[j, 3] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                (table[j, 4] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                (table[j, 5] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                (table[j, 6] as Syncfusion.DocIO.DLS.WTextBody).AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
            }

            if (Operators.CompareString(sprLTCG_Sheet1.Cells[82, 4].Text, "Yes", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchCGB10aYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else if (Operators.CompareString(sprLTCG_Sheet1.Cells[82, 4].Text, "No", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchCGB10aNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else if (Operators.CompareString(sprLTCG_Sheet1.Cells[82, 4].Text, "NA", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchCGB10aNotApp");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }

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
            bookmarkNavigator.MoveToBookmark("SchCGA2a");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA2ai");
            bookmarkNavigator.InsertText(Conversions.ToString(dblSTCGFMV11UAE2)).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA2aii");
            bookmarkNavigator.InsertText(Conversions.ToString(dblSTCGFMV11UAE3)).ApplyCharacterFormat(characterformat);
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
            bookmarkNavigator.MoveToBookmark("SchCGA4a");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[16, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA4b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[17, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aia");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[20, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aib");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[21, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aic");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[22, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[23, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aiii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[24, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("ST5bReduction");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[26, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5bi");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[27, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5bii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[28, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5biii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[29, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5biv");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[30, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[31, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5d");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[32, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5e");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[33, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6aia");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[36, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6aib");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[37, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6aic");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[38, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6aii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[39, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6aiii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[40, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6bi48");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[42, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6bi");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[43, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6bii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[44, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6biii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[45, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6biv");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[46, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[47, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6d");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[48, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6e");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[49, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6f");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[50, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6g");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[51, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7Total");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[53, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[54, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[55, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[56, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[57, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8a1");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[58, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[59, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[60, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA9a");
            bookmarkNavigator.InsertText(txtSTCGNotChargeableToTaxDTAA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA9b");
            bookmarkNavigator.InsertText(txtSTCGSpecialRateIndiaDTAA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA10");
            bookmarkNavigator.InsertText(txtTotalCGSTCG.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("STAA");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[62, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("STAA20");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[63, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("STAA30");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[64, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("STAApp");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[65, 4].Text).ApplyCharacterFormat(characterformat);

            // LTCG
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
            bookmarkNavigator.MoveToBookmark("SchCGB2a");
            bookmarkNavigator.InsertText(Conversions.ToString(dblLTCGFMV11UAE2)).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2a");
            bookmarkNavigator.InsertText(Conversions.ToString(dblLTCGFMV11UAE3)).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2b");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2d");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGB4a");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4bi8AB");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4bi");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4bii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4biii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[14, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4biv");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[15, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGB4c1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[16, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB5f");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[32, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("LTB6");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[34, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aia");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[39, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aib");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[40, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aic");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[41, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[42, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aiii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[43, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7bi8AB");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[45, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7bi");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[46, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7bii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[47, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7biii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[48, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7biv");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[49, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGB7c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[50, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchCGB8f");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[65, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aia");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[68, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aib");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[69, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aic");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[70, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[71, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aiii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[72, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9bi8AB");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[74, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9bi");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[75, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9bii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[76, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9biii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[77, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9biv");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[78, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[79, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9d");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[80, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[81, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB10YesNo");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[82, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB10aTot");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[83, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB10bAmt");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[84, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB10bAmt1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[85, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB10");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[86, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB11");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[87, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB11a1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[88, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB11b1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[89, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB12");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[90, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB12a");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB12b");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB13");
            bookmarkNavigator.InsertText(txtTotalLTCG.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGC");
            bookmarkNavigator.InsertText(txtTotalCG.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("LTBA");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[91, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGDed54B");
            bookmarkNavigator.MoveToBookmark("SchCGDed54D");
            bookmarkNavigator.InsertText(txtTotalDeduction54D.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGDed54EE");
            bookmarkNavigator.MoveToBookmark("SchCGDed54EC");
            bookmarkNavigator.InsertText(txtTotalDeduction54EC.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGDed54G");
            bookmarkNavigator.InsertText(txtTotalDeduction54G.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGDed54GA");
            bookmarkNavigator.InsertText(txtTotalDeduction54GA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGDedtotG");
            bookmarkNavigator.InsertText(txtTotalDeductClaim.Text).ApplyCharacterFormat(characterformat);
        }
    }
}
