using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using MySql.Data.MySqlClient;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        private void Word112A_115AD(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            int i;

            int loopTo = sprCG112A_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo; i++)
            {
                int rowIdx;
                rowIdx = i + 3;
                IWTable table;
                table = document.Sections[1].Tables[12];
                if (i < sprCG112A_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);

                table[rowIdx, 0].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 1].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 2].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 3].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 4].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 5].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 6].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 7].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 8].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 9].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 10].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 11].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 12].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 13].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 14].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
            }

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

            int loopTo1 = sprCG115AD_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo1; i++)
            {
                int rowIdx;
                rowIdx = i + 3;
                IWTable table;
                table = document.Sections[1].Tables[14];
                if (i < sprCG115AD_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);

                table[rowIdx, 0].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 1].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 2].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 3].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 4].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 5].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 6].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 7].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 8].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 9].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 10].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 11].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 12].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 13].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
            }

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


            int loopTo2 = sprVDA_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo2; i++)
            {
                int rowIdx;
                rowIdx = i + 3;
                IWTable table;
                table = document.Sections[1].Tables[16];
                if (i < sprVDA_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);

                table[rowIdx, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[rowIdx, 1].AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 2].AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 3].AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 4].AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 5].AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 6].AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("SchVDATotalBP");
            bookmarkNavigator.InsertText(txtTotalVDABP.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVDATotalCG");
            bookmarkNavigator.InsertText(txtTotalVDACG.Text).ApplyCharacterFormat(characterformat);

            int loopTo3 = spr80GGC_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo3; i++)
            {
                int rowIdx;
                rowIdx = i + 4;
                IWTable table;
                table = document.Sections[1].Tables[18];
                if (i < spr80GGC_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);

                table[rowIdx, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[rowIdx, 1].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 2].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 3].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 4].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 5].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 6].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 7].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("Sch80GGCCash");
            bookmarkNavigator.InsertText(txt80GGCCash.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GGCOther");
            bookmarkNavigator.InsertText(txt80GGCOther.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GGCTotal");
            bookmarkNavigator.InsertText(txt80GGCTotal.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GGCEligible");
            bookmarkNavigator.InsertText(txt80GGCeligibleamt.Text).ApplyCharacterFormat(characterformat);

            int loopTo4 = spr80DD_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo4; i++)
            {
                int rowIdx;
                rowIdx = i + 3;
                IWTable table;
                table = document.Sections[1].Tables[20];
                if (i < spr80DD_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);

                table[rowIdx, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[rowIdx, 1].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 2].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 3].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 4].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 5].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 6].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 7].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
            }

            int loopTo5 = spr80U_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo5; i++)
            {
                int rowIdx;
                rowIdx = i + 3;
                IWTable table;
                table = document.Sections[1].Tables[21];
                if (i < spr80U_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);

                table[rowIdx, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[rowIdx, 1].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 2].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 3].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[rowIdx, 4].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
            }
        }
    }
}
