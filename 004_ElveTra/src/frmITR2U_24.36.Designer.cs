namespace ElveTra
{
    using Microsoft.VisualBasic.CompilerServices;

    public partial class frmITR2U_24 : global::System.Windows.Forms.Form
    {
        private void Word112A_115AD(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            //sprCG112A
            int Maxrows1 = (sprCG112A_Sheet1.NonEmptyRowCount - 1);
            for (var i = 0; i <= Maxrows1; i++)
            {
                int iTableRow1 = (i + 3);

                var tableAnx112A = document.Sections[1].Tables[17];
                if (i < (sprCG112A_Sheet1.NonEmptyRowCount - 1))
                {
                    tableAnx112A.AddRow(true, true);
                }
                tableAnx112A[iTableRow1, 0].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                tableAnx112A[iTableRow1, 1].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                tableAnx112A[iTableRow1, 2].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                tableAnx112A[iTableRow1, 3].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                tableAnx112A[iTableRow1, 4].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                tableAnx112A[iTableRow1, 5].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                tableAnx112A[iTableRow1, 6].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                tableAnx112A[iTableRow1, 7].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                tableAnx112A[iTableRow1, 8].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                tableAnx112A[iTableRow1, 9].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                tableAnx112A[iTableRow1, 10].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                tableAnx112A[iTableRow1, 11].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                tableAnx112A[iTableRow1, 12].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                tableAnx112A[iTableRow1, 13].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
            }

            //A2.7(i)/A4.7(i)-Consideration Received (Before Adjustment of Cost of Ac..
            bookmarkNavigator.MoveToBookmark("B1");
            bookmarkNavigator.InsertText(txtSaleValue112A.Text).ApplyCharacterFormat(characterformat);
            //A10/A12-Cost of AcQ without Indexation
            bookmarkNavigator.MoveToBookmark("B2");
            bookmarkNavigator.InsertText(txtCostAcqWithoutIndx112A.Text).ApplyCharacterFormat(characterformat);
            //A2.9(iia)/A4.9(iia)-Indexed Cost of Acquisition
            bookmarkNavigator.MoveToBookmark("B3");
            bookmarkNavigator.InsertText(txtAcquisitionCost112A.Text).ApplyCharacterFormat(characterformat);
            //A2.8(i)/A4.8(i)-STCG/LTCG (A2.7(i)-A10)
            bookmarkNavigator.MoveToBookmark("B4");
            bookmarkNavigator.InsertText(txtLTCGBeforelowerB1B2112A.Text).ApplyCharacterFormat(characterformat);
            //Fair Market Value as per section 55(2)(ac)-01 Jan. 2018
            bookmarkNavigator.MoveToBookmark("B5");
            bookmarkNavigator.InsertText(txtFMV112A.Text).ApplyCharacterFormat(characterformat);
            //A2.9(iib)/A4.9(iib)-Deemed Cost of Acquisition
            bookmarkNavigator.MoveToBookmark("B6");
            bookmarkNavigator.InsertText(txtFairMktValueCapAst112A.Text).ApplyCharacterFormat(characterformat);
            //A2.9(iia)/A4.9(iia)-Expenditure on Transfer
            bookmarkNavigator.MoveToBookmark("B7");
            bookmarkNavigator.InsertText(txtExpExclCnctTransfer112A.Text).ApplyCharacterFormat(characterformat);
            //A2.12(k)/A4.12(k)-Deduction u/s 54B/54G/54GA-90B ii
            bookmarkNavigator.MoveToBookmark("B8");
            bookmarkNavigator.InsertText(txtDeductions112A.Text).ApplyCharacterFormat(characterformat);
            //A14/A17-Balance in Capital Gains Account Scheme
            bookmarkNavigator.MoveToBookmark("B9");
            bookmarkNavigator.InsertText(txtBalance112A.Text).ApplyCharacterFormat(characterformat);

            //sprCG115AD
            int Maxrows = (sprCG115AD_Sheet1.NonEmptyRowCount - 1);
            for (var i = 0; i <= Maxrows; i++)
            {
                int iTableRow = (i + 3);

                var tableAnx115AD = document.Sections[1].Tables[19];
                if (i < (sprCG115AD_Sheet1.NonEmptyRowCount - 1))
                {
                    tableAnx115AD.AddRow(true, true);
                }

                tableAnx115AD[iTableRow, 0].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                tableAnx115AD[iTableRow, 1].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                tableAnx115AD[iTableRow, 2].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                tableAnx115AD[iTableRow, 3].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                tableAnx115AD[iTableRow, 4].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                tableAnx115AD[iTableRow, 5].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                tableAnx115AD[iTableRow, 6].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                tableAnx115AD[iTableRow, 7].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                tableAnx115AD[iTableRow, 8].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                tableAnx115AD[iTableRow, 9].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                tableAnx115AD[iTableRow, 10].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                tableAnx115AD[iTableRow, 11].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                tableAnx115AD[iTableRow, 12].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                tableAnx115AD[iTableRow, 13].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
            }

            //A2.7(i)/A4.7(i)-Consideration Received (Before Adjustment of Cost of Ac..
            bookmarkNavigator.MoveToBookmark("A1");
            bookmarkNavigator.InsertText(txtSaleValue115AD.Text).ApplyCharacterFormat(characterformat);
            //A10/A12-Cost of AcQ without Indexation
            bookmarkNavigator.MoveToBookmark("A2");
            bookmarkNavigator.InsertText(txtCostAcqWithoutIndx115AD.Text).ApplyCharacterFormat(characterformat);
            //A2.9(iia)/A4.9(iia)-Indexed Cost of Acquisition
            bookmarkNavigator.MoveToBookmark("A3");
            bookmarkNavigator.InsertText(txtAcquisitionCost115AD.Text).ApplyCharacterFormat(characterformat);
            //A2.8(i)/A4.8(i)-STCG/LTCG (A2.7(i)-A10)
            bookmarkNavigator.MoveToBookmark("A4");
            bookmarkNavigator.InsertText(txtLTCGBeforelowerB1B2115AD.Text).ApplyCharacterFormat(characterformat);
            //Fair Market Value as per section 55(2)(ac)-01 Jan. 2018
            bookmarkNavigator.MoveToBookmark("A5");
            bookmarkNavigator.InsertText(txtFMV115AD.Text).ApplyCharacterFormat(characterformat);
            //A2.9(iib)/A4.9(iib)-Deemed Cost of Acquisition
            bookmarkNavigator.MoveToBookmark("A6");
            bookmarkNavigator.InsertText(txtFairMktValueCapAst115AD.Text).ApplyCharacterFormat(characterformat);
            //A2.9(iia)/A4.9(iia)-Expenditure on Transfer
            bookmarkNavigator.MoveToBookmark("A7");
            bookmarkNavigator.InsertText(txtExpExclCnctTransfer115AD.Text).ApplyCharacterFormat(characterformat);
            //A2.12(k)/A4.12(k)-Deduction u/s 54B/54G/54GA-90B ii
            bookmarkNavigator.MoveToBookmark("A8");
            bookmarkNavigator.InsertText(txtDeductions115AD.Text).ApplyCharacterFormat(characterformat);
            //A14/A17-Balance in Capital Gains Account Scheme
            bookmarkNavigator.MoveToBookmark("A9");
            bookmarkNavigator.InsertText(txtBalance115AD.Text).ApplyCharacterFormat(characterformat);

            int p;
            int q;

            //sprVDA 
            int Maxrows3 = sprVDA_Sheet1.NonEmptyRowCount - 1;
            for (var i = 0; i <= Maxrows3; i++)
            {
                var iTableRow3 = i + 3;

                var tableVDA = document.Sections[1].Tables[21];
                if (i < (sprVDA_Sheet1.NonEmptyRowCount - 1))
                {
                    tableVDA.AddRow(true, true);
                }

                var vda0 = tableVDA[iTableRow3, 0].AddParagraph();
                p = i + 1;
                vda0.AppendText((p).ToString()).ApplyCharacterFormat(characterformat);
                tableVDA[iTableRow3, 1].AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                tableVDA[iTableRow3, 2].AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                tableVDA[iTableRow3, 3].AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                tableVDA[iTableRow3, 4].AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                tableVDA[iTableRow3, 5].AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                tableVDA[iTableRow3, 6].AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
            }

            //A2.22(g)-Balance Virtual Digital Asset
            bookmarkNavigator.MoveToBookmark("SchVDATotal");
            bookmarkNavigator.InsertText(txtTotalVDA.Text).ApplyCharacterFormat(characterformat);

            //sprIncome80GGC
            int Maxrows5 = spr80GGC_Sheet1.NonEmptyRowCount - 1;
            for (var i = 0; i <= Maxrows5; i++)
            {
                var iTableRow5 = i + 3;
                var tableGGC = document.Sections[1].Tables[23];
                var Ggs = tableGGC[iTableRow5, 0].AddParagraph();
                q = i + 1;
                Ggs.AppendText((q).ToString()).ApplyCharacterFormat(characterformat);
                tableGGC[iTableRow5, 1].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                tableGGC[iTableRow5, 2].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                tableGGC[iTableRow5, 3].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                tableGGC[iTableRow5, 4].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                tableGGC[iTableRow5, 5].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                tableGGC[iTableRow5, 6].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                tableGGC[iTableRow5, 7].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
            }

            //80GGC
            bookmarkNavigator.MoveToBookmark("txt80GGCCash");
            bookmarkNavigator.InsertText(txt80GGCCash.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt80GGCOther");
            bookmarkNavigator.InsertText(txt80GGCOther.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt80GGCTotal");
            bookmarkNavigator.InsertText(txt80GGCTotal.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt80GGCeligibleamt");
            bookmarkNavigator.InsertText(txt80GGCeligibleamt.Text).ApplyCharacterFormat(characterformat);

            //sprIncome80DD
            int Maxrows6 = spr80DD_Sheet1.NonEmptyRowCount - 1;
            for (var i = 0; i <= Maxrows6; i++)
            {
                var iTableRow6 = i + 3;
                var table80DD = document.Sections[1].Tables[25];
                if (i < (spr80DD_Sheet1.NonEmptyRowCount - 1))
                {
                    table80DD.AddRow(true, true);
                }

                var DD1s = table80DD[iTableRow6, 0].AddParagraph();
                q = i + 1;
                DD1s.AppendText((q).ToString()).ApplyCharacterFormat(characterformat);

                table80DD[iTableRow6, 1].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table80DD[iTableRow6, 2].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table80DD[iTableRow6, 3].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table80DD[iTableRow6, 4].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table80DD[iTableRow6, 5].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table80DD[iTableRow6, 6].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table80DD[iTableRow6, 7].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                table80DD[iTableRow6, 8].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
            }

            //sprIncome80U
            int Maxrows7 = spr80U_Sheet1.NonEmptyRowCount - 1;
            for (var i = 0; i <= Maxrows7; i++)
            {
                var iTableRow7 = i + 3;
                var table80U = document.Sections[1].Tables[26];
                if (i < (spr80U_Sheet1.NonEmptyRowCount - 1))
                {
                    table80U.AddRow(true, true);
                }
                table80U[iTableRow7, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table80U[iTableRow7, 1].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table80U[iTableRow7, 2].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table80U[iTableRow7, 3].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table80U[iTableRow7, 4].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table80U[iTableRow7, 5].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            }
        }

        private void sprVDA_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprVDA;
        }
    }
}
