using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {
        private void Word112A_115AD(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            int i, ti;

            for (i = 0; i <= sprCG112A_Sheet1.NonEmptyRowCount - 1; i++)
            {
                ti = i + 3;
                var ITRTable112A = (WTable)document.Sections[1].Tables[17];

                // Add New Row
                if (i < sprCG112A_Sheet1.NonEmptyRowCount - 1)
                    ITRTable112A.AddRow(true, true);

                // Add Value
                ((WTextBody)ITRTable112A[ti, 0]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable112A[ti, 1]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable112A[ti, 2]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable112A[ti, 3]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable112A[ti, 4]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable112A[ti, 5]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable112A[ti, 6]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable112A[ti, 7]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable112A[ti, 8]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable112A[ti, 9]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable112A[ti, 10]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable112A[ti, 11]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable112A[ti, 12]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable112A[ti, 13]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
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

            for (i = 0; i <= sprCG115AD_Sheet1.NonEmptyRowCount - 1; i++)
            {
                ti = i + 3;
                var ITRTable115AD = (WTable)document.Sections[1].Tables[19];
                if (i < sprCG115AD_Sheet1.NonEmptyRowCount - 1)
                    ITRTable115AD.AddRow(true, true);

                ((WTextBody)ITRTable115AD[ti, 0]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable115AD[ti, 1]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable115AD[ti, 2]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable115AD[ti, 3]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable115AD[ti, 4]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable115AD[ti, 5]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable115AD[ti, 6]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable115AD[ti, 7]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable115AD[ti, 8]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable115AD[ti, 9]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable115AD[ti, 10]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable115AD[ti, 11]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable115AD[ti, 12]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTable115AD[ti, 13]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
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
            for (i = 0; i <= sprVDA_Sheet1.NonEmptyRowCount - 1; i++)
            {
                ti = i + 3;
                var ITRTableVDA = (WTable)document.Sections[1].Tables[21];
                if (i < sprVDA_Sheet1.NonEmptyRowCount - 1)
                    ITRTableVDA.AddRow(true, true);

                ((WTextBody)ITRTableVDA[ti, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTableVDA[ti, 1]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTableVDA[ti, 2]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTableVDA[ti, 3]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTableVDA[ti, 4]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTableVDA[ti, 5]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITRTableVDA[ti, 6]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("SchVDATotal");
            bookmarkNavigator.InsertText(txtTotalVDA.Text).ApplyCharacterFormat(characterformat);

            for (i = 0; i <= spr80GGC_Sheet1.NonEmptyRowCount - 1; i++)
            {
                ti = i + 3;
                var IT80GGCTable = (WTable)document.Sections[1].Tables[23];
                ((WTextBody)IT80GGCTable[ti, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80GGCTable[ti, 1]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80GGCTable[ti, 2]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80GGCTable[ti, 3]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80GGCTable[ti, 4]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80GGCTable[ti, 5]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80GGCTable[ti, 6]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80GGCTable[ti, 7]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("txt80GGCCash");
            bookmarkNavigator.InsertText(txt80GGCCash.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt80GGCOther");
            bookmarkNavigator.InsertText(txt80GGCOther.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt80GGCTotal");
            bookmarkNavigator.InsertText(txt80GGCTotal.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt80GGCeligibleamt");
            bookmarkNavigator.InsertText(txt80GGCeligibleamt.Text).ApplyCharacterFormat(characterformat);

            for (i = 0; i <= spr80DD_Sheet1.NonEmptyRowCount - 1; i++)
            {
                ti = i + 3;
                var IT80DDTable = (WTable)document.Sections[1].Tables[25];
                if (i < spr80DD_Sheet1.NonEmptyRowCount - 1)
                    IT80DDTable.AddRow(true, true);

                ((WTextBody)IT80DDTable[ti, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80DDTable[ti, 1]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80DDTable[ti, 2]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80DDTable[ti, 3]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80DDTable[ti, 4]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80DDTable[ti, 5]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80DDTable[ti, 6]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80DDTable[ti, 7]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80DDTable[ti, 8]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
            }

            for (i = 0; i <= spr80U_Sheet1.NonEmptyRowCount - 1; i++)
            {
                ti = i + 3;
                var IT80UTable = (WTable)document.Sections[1].Tables[26];
                if (i < spr80U_Sheet1.NonEmptyRowCount - 1)
                    IT80UTable.AddRow(true, true);

                ((WTextBody)IT80UTable[ti, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80UTable[ti, 1]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80UTable[ti, 2]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80UTable[ti, 3]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80UTable[ti, 4]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)IT80UTable[ti, 5]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            }
        }

        private void sprVDA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprVDA;
        }
    }
}
