namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        private void Word112A_115AD(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            int Row112A = 0;
            int RowCnt112A = 0;
            for (Row112A = 0; Row112A <= sprCG112A_Sheet1.NonEmptyRowCount - 1; Row112A = Row112A + 1)
            {
                RowCnt112A = Row112A + 3;
                Syncfusion.DocIO.DLS.IWTable tableFixedAssetCG112A = document.Sections[1].Tables[17];
                if (Row112A < sprCG112A_Sheet1.NonEmptyRowCount - 1)
                {
                    tableFixedAssetCG112A.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG112A[RowCnt112A, 0]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[Row112A, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG112A[RowCnt112A, 1]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[Row112A, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG112A[RowCnt112A, 2]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[Row112A, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG112A[RowCnt112A, 3]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[Row112A, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG112A[RowCnt112A, 4]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[Row112A, 5].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG112A[RowCnt112A, 5]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[Row112A, 6].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG112A[RowCnt112A, 6]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[Row112A, 7].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG112A[RowCnt112A, 7]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[Row112A, 8].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG112A[RowCnt112A, 8]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[Row112A, 9].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG112A[RowCnt112A, 9]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[Row112A, 10].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG112A[RowCnt112A, 10]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[Row112A, 11].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG112A[RowCnt112A, 11]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[Row112A, 12].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG112A[RowCnt112A, 12]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[Row112A, 13].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG112A[RowCnt112A, 13]).AddParagraph().AppendText(sprCG112A_Sheet1.Cells[Row112A, 14].Text).ApplyCharacterFormat(characterformat);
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
            int Row115AD = 0;
            int RowCnt115AD = 0;
            for (Row115AD = 0; Row115AD <= sprCG115AD_Sheet1.NonEmptyRowCount - 1; Row115AD = Row115AD + 1)
            {
                RowCnt115AD = Row115AD + 3;
                Syncfusion.DocIO.DLS.IWTable tableFixedAssetCG115AD = document.Sections[1].Tables[19];
                if (Row115AD < sprCG115AD_Sheet1.NonEmptyRowCount - 1)
                {
                    tableFixedAssetCG115AD.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG115AD[RowCnt115AD, 0]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[Row115AD, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG115AD[RowCnt115AD, 1]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[Row115AD,2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG115AD[RowCnt115AD, 2]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[Row115AD,3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG115AD[RowCnt115AD, 3]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[Row115AD,4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG115AD[RowCnt115AD, 4]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[Row115AD,5].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG115AD[RowCnt115AD, 5]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[Row115AD,6].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG115AD[RowCnt115AD, 6]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[Row115AD,7].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG115AD[RowCnt115AD, 7]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[Row115AD,8].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG115AD[RowCnt115AD, 8]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[Row115AD,9].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG115AD[RowCnt115AD, 9]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[Row115AD,10].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG115AD[RowCnt115AD, 10]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[Row115AD,11].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG115AD[RowCnt115AD, 11]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[Row115AD,12].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG115AD[RowCnt115AD, 12]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[Row115AD,13].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableFixedAssetCG115AD[RowCnt115AD, 13]).AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[Row115AD,14].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("A1"); bookmarkNavigator.InsertText(txtSaleValue115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A2"); bookmarkNavigator.InsertText(txtCostAcqWithoutIndx115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A3"); bookmarkNavigator.InsertText(txtAcquisitionCost115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A4"); bookmarkNavigator.InsertText(txtLTCGBeforelowerB1B2115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A5"); bookmarkNavigator.InsertText(txtFMV115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A6"); bookmarkNavigator.InsertText(txtFairMktValueCapAst115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A7"); bookmarkNavigator.InsertText(txtExpExclCnctTransfer115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A8"); bookmarkNavigator.InsertText(txtDeductions115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A9"); bookmarkNavigator.InsertText(txtBalance115AD.Text).ApplyCharacterFormat(characterformat);

            int RowVDA = 0;
            int RowCntVDA = 0;
            for (RowVDA = 0; RowVDA <= sprVDA_Sheet1.NonEmptyRowCount - 1; RowVDA = RowVDA + 1)
            {
                RowCntVDA = RowVDA + 3;
                Syncfusion.DocIO.DLS.IWTable tableVDACapitalAsset = document.Sections[1].Tables[21];
                if (RowVDA < sprVDA_Sheet1.NonEmptyRowCount - 1)
                {
                    tableVDACapitalAsset.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)tableVDACapitalAsset[RowCntVDA, 0]).AddParagraph().AppendText((RowVDA + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableVDACapitalAsset[RowCntVDA, 1]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[RowVDA, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableVDACapitalAsset[RowCntVDA, 2]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[RowVDA, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableVDACapitalAsset[RowCntVDA, 3]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[RowVDA, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableVDACapitalAsset[RowCntVDA, 4]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[RowVDA, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableVDACapitalAsset[RowCntVDA, 5]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[RowVDA, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tableVDACapitalAsset[RowCntVDA, 6]).AddParagraph().AppendText(sprVDA_Sheet1.Cells[RowVDA, 5].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchVDATotal"); bookmarkNavigator.InsertText(txtTotalVDA.Text).ApplyCharacterFormat(characterformat);

            int Row80GGC = 0;
            int RowCnt80GGC = 0;
            for (Row80GGC = 0; Row80GGC <= spr80GGC_Sheet1.NonEmptyRowCount - 1; Row80GGC = Row80GGC + 1)
            {
                RowCnt80GGC = Row80GGC + 3;
                Syncfusion.DocIO.DLS.IWTable tablededsubvia80ggc = document.Sections[1].Tables[23];
                if (Row80GGC < spr80GGC_Sheet1.NonEmptyRowCount - 1)
                {
                    tablededsubvia80ggc.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)tablededsubvia80ggc[RowCnt80GGC, 0]).AddParagraph().AppendText((Row80GGC + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tablededsubvia80ggc[RowCnt80GGC, 1]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[Row80GGC, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tablededsubvia80ggc[RowCnt80GGC, 2]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[Row80GGC, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tablededsubvia80ggc[RowCnt80GGC, 3]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[Row80GGC, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tablededsubvia80ggc[RowCnt80GGC, 4]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[Row80GGC, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tablededsubvia80ggc[RowCnt80GGC, 5]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[Row80GGC, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tablededsubvia80ggc[RowCnt80GGC, 6]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[Row80GGC, 5].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tablededsubvia80ggc[RowCnt80GGC, 7]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[Row80GGC, 6].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tablededsubvia80ggc[RowCnt80GGC, 8]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[Row80GGC, 7].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tablededsubvia80ggc[RowCnt80GGC, 9]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[Row80GGC, 8].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("txt80GGCCash"); bookmarkNavigator.InsertText(txt80GGCCash.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt80GGCOther"); bookmarkNavigator.InsertText(txt80GGCOther.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt80GGCTotal"); bookmarkNavigator.InsertText(txt80GGCTotal.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt80GGCeligibleamt"); bookmarkNavigator.InsertText(txt80GGCeligibleamt.Text).ApplyCharacterFormat(characterformat);
            var row80DD = 0;
            var rowCnt80DD = 0;
            for (row80DD = 0; row80DD <= spr80DD_Sheet1.NonEmptyRowCount - 1; row80DD = row80DD + 1)
            {
                rowCnt80DD = row80DD + 3;
                var tabledededucVia80DD = document.Sections[1].Tables[25];
                tabledededucVia80DD.AddRow(true, true);
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80DD[rowCnt80DD, 0]).AddParagraph().AppendText((row80DD + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80DD[rowCnt80DD, 1]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[row80DD, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80DD[rowCnt80DD, 2]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[row80DD, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80DD[rowCnt80DD, 3]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[row80DD, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80DD[rowCnt80DD, 4]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[row80DD, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80DD[rowCnt80DD, 5]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[row80DD, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80DD[rowCnt80DD, 6]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[row80DD, 5].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80DD[rowCnt80DD, 7]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[row80DD, 6].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80DD[rowCnt80DD, 8]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[row80DD, 7].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80DD[rowCnt80DD, 9]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[row80DD, 8].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80DD[rowCnt80DD, 10]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[row80DD, 9].Text).ApplyCharacterFormat(characterformat);
            }

            var row80U = 0;
            var rowCnt80U = 0;
            for (row80U = 0; row80U <= spr80U_Sheet1.NonEmptyRowCount - 1; row80U = row80U + 1)
            {
                rowCnt80U = row80U + 3;
                var tabledededucVia80U = document.Sections[1].Tables[26];
                if (row80U < spr80U_Sheet1.NonEmptyRowCount - 1)
                {
                    tabledededucVia80U.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80U[rowCnt80U, 0]).AddParagraph().AppendText((row80U + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80U[rowCnt80U, 1]).AddParagraph().AppendText(spr80U_Sheet1.Cells[row80U, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80U[rowCnt80U, 2]).AddParagraph().AppendText(spr80U_Sheet1.Cells[row80U, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80U[rowCnt80U, 3]).AddParagraph().AppendText(spr80U_Sheet1.Cells[row80U, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80U[rowCnt80U, 4]).AddParagraph().AppendText(spr80U_Sheet1.Cells[row80U, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80U[rowCnt80U, 5]).AddParagraph().AppendText(spr80U_Sheet1.Cells[row80U, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80U[rowCnt80U, 6]).AddParagraph().AppendText(spr80U_Sheet1.Cells[row80U, 5].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tabledededucVia80U[rowCnt80U, 7]).AddParagraph().AppendText(spr80U_Sheet1.Cells[row80U, 6].Text).ApplyCharacterFormat(characterformat);
            }
        }

    }
}
