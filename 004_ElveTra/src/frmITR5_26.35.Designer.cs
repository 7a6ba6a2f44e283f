using System.Windows.Forms;
using FarPoint.Win.Spread;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        private void Word112A(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            int i, RowIndex;

            for (i = 0; i <= sprCG112A_Sheet1.NonEmptyRowCount - 1; i++)
            {
                RowIndex = i + 3;
                var t112A = document.Sections[1].Tables[13];

                if (i < sprCG112A_Sheet1.NonEmptyRowCount - 1)
                {
                    t112A.AddRow(true, true);
                }

                t112A[RowIndex, 0].AddParagraph().AppendText($"{sprCG112A_Sheet1.Cells[i, 0].Text}").ApplyCharacterFormat(characterformat);
                t112A[RowIndex, 1].AddParagraph().AppendText($"{sprCG112A_Sheet1.Cells[i, 1].Text}").ApplyCharacterFormat(characterformat);
                t112A[RowIndex, 2].AddParagraph().AppendText($"{sprCG112A_Sheet1.Cells[i, 2].Text}").ApplyCharacterFormat(characterformat);
                t112A[RowIndex, 3].AddParagraph().AppendText($"{sprCG112A_Sheet1.Cells[i, 3].Text}").ApplyCharacterFormat(characterformat);
                t112A[RowIndex, 4].AddParagraph().AppendText($"{sprCG112A_Sheet1.Cells[i, 4].Text}").ApplyCharacterFormat(characterformat);
                t112A[RowIndex, 5].AddParagraph().AppendText($"{sprCG112A_Sheet1.Cells[i, 5].Text}").ApplyCharacterFormat(characterformat);
                t112A[RowIndex, 6].AddParagraph().AppendText($"{sprCG112A_Sheet1.Cells[i, 6].Text}").ApplyCharacterFormat(characterformat);
                t112A[RowIndex, 7].AddParagraph().AppendText($"{sprCG112A_Sheet1.Cells[i, 7].Text}").ApplyCharacterFormat(characterformat);
                t112A[RowIndex, 8].AddParagraph().AppendText($"{sprCG112A_Sheet1.Cells[i, 8].Text}").ApplyCharacterFormat(characterformat);
                t112A[RowIndex, 9].AddParagraph().AppendText($"{sprCG112A_Sheet1.Cells[i, 9].Text}").ApplyCharacterFormat(characterformat);
                t112A[RowIndex, 10].AddParagraph().AppendText($"{sprCG112A_Sheet1.Cells[i, 10].Text}").ApplyCharacterFormat(characterformat);
                t112A[RowIndex, 11].AddParagraph().AppendText($"{sprCG112A_Sheet1.Cells[i, 11].Text}").ApplyCharacterFormat(characterformat);
                t112A[RowIndex, 12].AddParagraph().AppendText($"{sprCG112A_Sheet1.Cells[i, 12].Text}").ApplyCharacterFormat(characterformat);
                t112A[RowIndex, 13].AddParagraph().AppendText($"{sprCG112A_Sheet1.Cells[i, 13].Text}").ApplyCharacterFormat(characterformat);
                t112A[RowIndex, 14].AddParagraph().AppendText($"{sprCG112A_Sheet1.Cells[i, 14].Text}").ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("B1");
            bookmarkNavigator.InsertText($"{txtSaleValue112A.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B2");
            bookmarkNavigator.InsertText($"{txtCostAcqWithoutIndx112A.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B3");
            bookmarkNavigator.InsertText($"{txtAcquisitionCost112A.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B4");
            bookmarkNavigator.InsertText($"{txtLTCGBeforelowerB1B2112A.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B5");
            bookmarkNavigator.InsertText($"{txtFMV112A.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B6");
            bookmarkNavigator.InsertText($"{txtFairMktValueCapAst112A.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B7");
            bookmarkNavigator.InsertText($"{txtExpExclCnctTransfer112A.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B8");
            bookmarkNavigator.InsertText($"{txtDeductions112A.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B9");
            bookmarkNavigator.InsertText($"{txtBalance112A.Text}").ApplyCharacterFormat(characterformat);

            for (i = 0; i <= sprCG115AD_Sheet1.NonEmptyRowCount - 1; i++)
            {
                RowIndex = i + 3;
                var t115AD = document.Sections[1].Tables[15];

                if (i < sprCG115AD_Sheet1.NonEmptyRowCount - 1)
                {
                    t115AD.AddRow(true, true);
                }
                t115AD[RowIndex, 0].AddParagraph().AppendText($"{sprCG115AD_Sheet1.Cells[i, 0].Text}").ApplyCharacterFormat(characterformat);
                t115AD[RowIndex, 1].AddParagraph().AppendText($"{sprCG115AD_Sheet1.Cells[i, 1].Text}").ApplyCharacterFormat(characterformat);
                t115AD[RowIndex, 2].AddParagraph().AppendText($"{sprCG115AD_Sheet1.Cells[i, 2].Text}").ApplyCharacterFormat(characterformat);
                t115AD[RowIndex, 3].AddParagraph().AppendText($"{sprCG115AD_Sheet1.Cells[i, 3].Text}").ApplyCharacterFormat(characterformat);
                t115AD[RowIndex, 4].AddParagraph().AppendText($"{sprCG115AD_Sheet1.Cells[i, 4].Text}").ApplyCharacterFormat(characterformat);
                t115AD[RowIndex, 5].AddParagraph().AppendText($"{sprCG115AD_Sheet1.Cells[i, 5].Text}").ApplyCharacterFormat(characterformat);
                t115AD[RowIndex, 6].AddParagraph().AppendText($"{sprCG115AD_Sheet1.Cells[i, 6].Text}").ApplyCharacterFormat(characterformat);
                t115AD[RowIndex, 7].AddParagraph().AppendText($"{sprCG115AD_Sheet1.Cells[i, 7].Text}").ApplyCharacterFormat(characterformat);
                t115AD[RowIndex, 8].AddParagraph().AppendText($"{sprCG115AD_Sheet1.Cells[i, 8].Text}").ApplyCharacterFormat(characterformat);
                t115AD[RowIndex, 9].AddParagraph().AppendText($"{sprCG115AD_Sheet1.Cells[i, 9].Text}").ApplyCharacterFormat(characterformat);
                t115AD[RowIndex, 10].AddParagraph().AppendText($"{sprCG115AD_Sheet1.Cells[i, 10].Text}").ApplyCharacterFormat(characterformat);
                t115AD[RowIndex, 11].AddParagraph().AppendText($"{sprCG115AD_Sheet1.Cells[i, 11].Text}").ApplyCharacterFormat(characterformat);
                t115AD[RowIndex, 12].AddParagraph().AppendText($"{sprCG115AD_Sheet1.Cells[i, 12].Text}").ApplyCharacterFormat(characterformat);
                t115AD[RowIndex, 13].AddParagraph().AppendText($"{sprCG115AD_Sheet1.Cells[i, 13].Text}").ApplyCharacterFormat(characterformat);
                t115AD[RowIndex, 14].AddParagraph().AppendText($"{sprCG115AD_Sheet1.Cells[i, 14].Text}").ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("A1");
            bookmarkNavigator.InsertText($"{txtSaleValue115AD.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A2");
            bookmarkNavigator.InsertText($"{txtCostAcqWithoutIndx115AD.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A3");
            bookmarkNavigator.InsertText($"{txtAcquisitionCost115AD.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A4");
            bookmarkNavigator.InsertText($"{txtLTCGBeforelowerB1B2115AD.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A5");
            bookmarkNavigator.InsertText($"{txtFMV115AD.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A6");
            bookmarkNavigator.InsertText($"{txtFairMktValueCapAst115AD.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A7");
            bookmarkNavigator.InsertText($"{txtExpExclCnctTransfer115AD.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A8");
            bookmarkNavigator.InsertText($"{txtDeductions115AD.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A9");
            bookmarkNavigator.InsertText($"{txtBalance115AD.Text}").ApplyCharacterFormat(characterformat);

            for (i = 0; i <= sprVDA_Sheet1.NonEmptyRowCount - 1; i++)
            {
                RowIndex = i + 3;
                var tVDA = document.Sections[1].Tables[17];

                if (i < sprVDA_Sheet1.NonEmptyRowCount - 1)
                {
                    tVDA.AddRow(true, true);
                }
                tVDA[RowIndex, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                tVDA[RowIndex, 1].AddParagraph().AppendText($"{sprVDA_Sheet1.Cells[i, 0].Text}").ApplyCharacterFormat(characterformat);
                tVDA[RowIndex, 2].AddParagraph().AppendText($"{sprVDA_Sheet1.Cells[i, 1].Text}").ApplyCharacterFormat(characterformat);
                tVDA[RowIndex, 3].AddParagraph().AppendText($"{sprVDA_Sheet1.Cells[i, 2].Text}").ApplyCharacterFormat(characterformat);
                tVDA[RowIndex, 4].AddParagraph().AppendText($"{sprVDA_Sheet1.Cells[i, 3].Text}").ApplyCharacterFormat(characterformat);
                tVDA[RowIndex, 5].AddParagraph().AppendText($"{sprVDA_Sheet1.Cells[i, 4].Text}").ApplyCharacterFormat(characterformat);
                tVDA[RowIndex, 6].AddParagraph().AppendText($"{sprVDA_Sheet1.Cells[i, 5].Text}").ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchVDATotalBP");
            bookmarkNavigator.InsertText($"{txtTotalVDABP.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVDATotalCG");
            bookmarkNavigator.InsertText($"{txtTotalVDACG.Text}").ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTPSA1");
            bookmarkNavigator.InsertText($"{txtAmtPrimaryAdjUs92CE_2A.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA2");
            bookmarkNavigator.InsertText($"{txtAdditionalIncTax18PercAbove.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA3");
            bookmarkNavigator.InsertText($"{txtSurcharge12Perc.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA4");
            bookmarkNavigator.InsertText($"{txtHealthEducationCess.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA5");
            bookmarkNavigator.InsertText($"{txtTotalAdditionalTax.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA6");
            bookmarkNavigator.InsertText($"{txtTaxesPaid.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA7");
            bookmarkNavigator.InsertText($"{txtNetTaxPayable.Text}").ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTPSA5D1");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[0, 2].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA6D1");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[0, 1].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA7D1");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[0, 0].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA8D1");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[0, 3].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA9D1");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[0, 4].Text}").ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTPSA5D2");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[1, 2].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA6D2");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[1, 1].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA7D2");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[1, 0].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA8D2");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[1, 3].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA9D2");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[1, 4].Text}").ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTPSA5D3");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[2, 2].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA6D3");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[2, 1].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA7D3");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[2, 0].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA8D3");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[2, 3].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA9D3");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[2, 4].Text}").ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTPSA5D4");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[3, 2].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA6D4");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[3, 1].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA7D4");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[3, 0].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA8D4");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[3, 3].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA9D4");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[3, 4].Text}").ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTPSA5D5");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[4, 2].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA6D5");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[4, 1].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA7D5");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[4, 0].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA8D5");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[4, 3].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA9D5");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[4, 4].Text}").ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTPSA5D6");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[5, 2].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA6D6");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[5, 1].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA7D6");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[5, 0].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA8D6");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[5, 3].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTPSA9D6");
            bookmarkNavigator.InsertText($"{sprTPSAPaymentDetails_Sheet1.Cells[5, 4].Text}").ApplyCharacterFormat(characterformat);

            if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
            {
                for (i = 0; i <= spr80GGC_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    RowIndex = i + 4;
                    var t80GGC = document.Sections[1].Tables[20];

                    if (i < spr80GGC_Sheet1.NonEmptyRowCount - 1)
                    {
                        t80GGC.AddRow(true, true);
                    }
                    t80GGC[RowIndex, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    t80GGC[RowIndex, 1].AddParagraph().AppendText($"{spr80GGC_Sheet1.Cells[i, 0].Text}").ApplyCharacterFormat(characterformat);
                    t80GGC[RowIndex, 2].AddParagraph().AppendText($"{spr80GGC_Sheet1.Cells[i, 1].Text}").ApplyCharacterFormat(characterformat);
                    t80GGC[RowIndex, 3].AddParagraph().AppendText($"{spr80GGC_Sheet1.Cells[i, 2].Text}").ApplyCharacterFormat(characterformat);
                    t80GGC[RowIndex, 4].AddParagraph().AppendText($"{spr80GGC_Sheet1.Cells[i, 3].Text}").ApplyCharacterFormat(characterformat);
                    t80GGC[RowIndex, 5].AddParagraph().AppendText($"{spr80GGC_Sheet1.Cells[i, 4].Text}").ApplyCharacterFormat(characterformat);
                    t80GGC[RowIndex, 6].AddParagraph().AppendText($"{spr80GGC_Sheet1.Cells[i, 5].Text}").ApplyCharacterFormat(characterformat);
                    t80GGC[RowIndex, 7].AddParagraph().AppendText($"{spr80GGC_Sheet1.Cells[i, 6].Text}").ApplyCharacterFormat(characterformat);
                    t80GGC[RowIndex, 8].AddParagraph().AppendText($"{spr80GGC_Sheet1.Cells[i, 7].Text}").ApplyCharacterFormat(characterformat);
                    t80GGC[RowIndex, 9].AddParagraph().AppendText($"{spr80GGC_Sheet1.Cells[i, 8].Text}").ApplyCharacterFormat(characterformat);
                }
                bookmarkNavigator.MoveToBookmark("txt80GGCCash");
                bookmarkNavigator.InsertText($"{txt80GGCCash.Text}").ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt80GGCOther");
                bookmarkNavigator.InsertText($"{txt80GGCOther.Text}").ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt80GGCTotal");
                bookmarkNavigator.InsertText($"{txt80GGCTotal.Text}").ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt80GGCeligibleamt");
                bookmarkNavigator.InsertText($"{txt80GGCeligibleamt.Text}").ApplyCharacterFormat(characterformat);
            }

            if (sprSch80IAC_Sheet1.NonEmptyRowCount > 0)
            {
                for (i = 0; i <= sprSch80IAC_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    RowIndex = i + 3;
                    var tsch80IAC = document.Sections[1].Tables[22];

                    if (i < sprSch80IAC_Sheet1.NonEmptyRowCount - 1)
                    {
                        tsch80IAC.AddRow(true, true);
                    }
                    tsch80IAC[RowIndex, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    tsch80IAC[RowIndex, 1].AddParagraph().AppendText($"{sprSch80IAC_Sheet1.Cells[i, 0].Text}").ApplyCharacterFormat(characterformat);
                    tsch80IAC[RowIndex, 2].AddParagraph().AppendText($"{sprSch80IAC_Sheet1.Cells[i, 1].Text}").ApplyCharacterFormat(characterformat);
                    tsch80IAC[RowIndex, 3].AddParagraph().AppendText($"{sprSch80IAC_Sheet1.Cells[i, 2].Text}").ApplyCharacterFormat(characterformat);
                    tsch80IAC[RowIndex, 4].AddParagraph().AppendText($"{sprSch80IAC_Sheet1.Cells[i, 3].Text}").ApplyCharacterFormat(characterformat);
                    tsch80IAC[RowIndex, 5].AddParagraph().AppendText($"{sprSch80IAC_Sheet1.Cells[i, 4].Text}").ApplyCharacterFormat(characterformat);
                }
            }

            if (sprsch80LA_Sheet1.NonEmptyRowCount > 0)
            {
                for (i = 0; i <= sprsch80LA_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    RowIndex = i + 3;
                    var tsch80LA10BA = document.Sections[1].Tables[23];

                    if (i < sprsch80LA_Sheet1.NonEmptyRowCount - 1)
                    {
                        tsch80LA10BA.AddRow(true, true);
                    }
                    tsch80LA10BA[RowIndex, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    tsch80LA10BA[RowIndex, 1].AddParagraph().AppendText($"{sprsch80LA_Sheet1.Cells[i, 0].Text}").ApplyCharacterFormat(characterformat);
                    tsch80LA10BA[RowIndex, 2].AddParagraph().AppendText($"{sprsch80LA_Sheet1.Cells[i, 1].Text}").ApplyCharacterFormat(characterformat);
                    tsch80LA10BA[RowIndex, 3].AddParagraph().AppendText($"{sprsch80LA_Sheet1.Cells[i, 2].Text}").ApplyCharacterFormat(characterformat);
                    tsch80LA10BA[RowIndex, 4].AddParagraph().AppendText($"{sprsch80LA_Sheet1.Cells[i, 3].Text}").ApplyCharacterFormat(characterformat);
                    tsch80LA10BA[RowIndex, 5].AddParagraph().AppendText($"{sprsch80LA_Sheet1.Cells[i, 4].Text}").ApplyCharacterFormat(characterformat);
                    tsch80LA10BA[RowIndex, 6].AddParagraph().AppendText($"{sprsch80LA_Sheet1.Cells[i, 5].Text}").ApplyCharacterFormat(characterformat);
                    tsch80LA10BA[RowIndex, 7].AddParagraph().AppendText($"{sprsch80LA_Sheet1.Cells[i, 6].Text}").ApplyCharacterFormat(characterformat);
                }
                bookmarkNavigator.MoveToBookmark("txtsch80LATotal");
                bookmarkNavigator.InsertText($"{txtsch80LATotal.Text}").ApplyCharacterFormat(characterformat);
            }

            RowIndex = 0;

            if (sprHPInterest_Sheet1.NonEmptyRowCount > 0)
            {
                for (i = 0; i <= sprHPInterest_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    RowIndex = i + 2;
                    var tHPInt = document.Sections[1].Tables[25];

                    if (i < sprHPInterest_Sheet1.NonEmptyRowCount - 1)
                    {
                        tHPInt.AddRow(true, true);
                    }
                    tHPInt[RowIndex, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    tHPInt[RowIndex, 1].AddParagraph().AppendText($"{sprHPInterest_Sheet1.Cells[i, 1].Text}").ApplyCharacterFormat(characterformat);
                    tHPInt[RowIndex, 2].AddParagraph().AppendText($"{sprHPInterest_Sheet1.Cells[i, 2].Text}").ApplyCharacterFormat(characterformat);
                    tHPInt[RowIndex, 3].AddParagraph().AppendText($"{sprHPInterest_Sheet1.Cells[i, 3].Text}").ApplyCharacterFormat(characterformat);
                    tHPInt[RowIndex, 4].AddParagraph().AppendText($"{sprHPInterest_Sheet1.Cells[i, 4].Text}").ApplyCharacterFormat(characterformat);
                    tHPInt[RowIndex, 5].AddParagraph().AppendText($"{sprHPInterest_Sheet1.Cells[i, 5].Text}").ApplyCharacterFormat(characterformat);
                    tHPInt[RowIndex, 6].AddParagraph().AppendText($"{sprHPInterest_Sheet1.Cells[i, 6].Text}").ApplyCharacterFormat(characterformat);
                    tHPInt[RowIndex, 7].AddParagraph().AppendText($"{sprHPInterest_Sheet1.Cells[i, 7].Text}").ApplyCharacterFormat(characterformat);
                }
            }

            bookmarkNavigator.MoveToBookmark("txt115TD_1");
            bookmarkNavigator.InsertText($"{txt115TD_1.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_2");
            bookmarkNavigator.InsertText($"{txt115TD_2.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_3");
            bookmarkNavigator.InsertText($"{txt115TD_3.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_4i");
            bookmarkNavigator.InsertText($"{txt115TD_4i.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_4ii");
            bookmarkNavigator.InsertText($"{txt115TD_4ii.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_4iii");
            bookmarkNavigator.InsertText($"{txt115TD_4iii.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_4iv");
            bookmarkNavigator.InsertText($"{txt115TD_4iv.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_5");
            bookmarkNavigator.InsertText($"{txt115TD_5.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_6");
            bookmarkNavigator.InsertText($"{txt115TD_6.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_7");
            bookmarkNavigator.InsertText($"{txt115TD_7.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_8");
            bookmarkNavigator.InsertText($"{txt115TD_8.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_9");
            bookmarkNavigator.InsertText($"{txt115TD_9.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_10");
            bookmarkNavigator.InsertText($"{txt115TD_10.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_11");
            bookmarkNavigator.InsertText($"{txt115TD_11.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_12");
            bookmarkNavigator.InsertText($"{txt115TD_12.Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_13Date1");
            bookmarkNavigator.InsertText($"{spr115TDPaymentDetails_Sheet1.Cells[0, 2].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_13BankName1");
            bookmarkNavigator.InsertText($"{spr115TDPaymentDetails_Sheet1.Cells[0, 1].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_13BSR1");
            bookmarkNavigator.InsertText($"{spr115TDPaymentDetails_Sheet1.Cells[0, 0].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_13SRN1");
            bookmarkNavigator.InsertText($"{spr115TDPaymentDetails_Sheet1.Cells[0, 3].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_13Amt1");
            bookmarkNavigator.InsertText($"{spr115TDPaymentDetails_Sheet1.Cells[0, 4].Text}").ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("txt115TD_13Date2");
            bookmarkNavigator.InsertText($"{spr115TDPaymentDetails_Sheet1.Cells[1, 2].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_13BankName2");
            bookmarkNavigator.InsertText($"{spr115TDPaymentDetails_Sheet1.Cells[1, 1].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_13BSR2");
            bookmarkNavigator.InsertText($"{spr115TDPaymentDetails_Sheet1.Cells[1, 0].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_13SRN2");
            bookmarkNavigator.InsertText($"{spr115TDPaymentDetails_Sheet1.Cells[1, 3].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_13Amt2");
            bookmarkNavigator.InsertText($"{spr115TDPaymentDetails_Sheet1.Cells[1, 4].Text}").ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("txt115TD_13Date3");
            bookmarkNavigator.InsertText($"{spr115TDPaymentDetails_Sheet1.Cells[2, 2].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_13BankName3");
            bookmarkNavigator.InsertText($"{spr115TDPaymentDetails_Sheet1.Cells[2, 1].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_13BSR3");
            bookmarkNavigator.InsertText($"{spr115TDPaymentDetails_Sheet1.Cells[2, 0].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_13SRN3");
            bookmarkNavigator.InsertText($"{spr115TDPaymentDetails_Sheet1.Cells[2, 3].Text}").ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt115TD_13Amt3");
            bookmarkNavigator.InsertText($"{spr115TDPaymentDetails_Sheet1.Cells[2, 4].Text}").ApplyCharacterFormat(characterformat);
        }
    }
}
