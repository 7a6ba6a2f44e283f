using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Newtonsoft.Json.Linq;
using Microsoft.Office.Interop.Word;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using System.Xml.Serialization;
using BriteRex.API21;
using System.Data.SqlClient;
using System.Windows.Forms;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        private void Word112A_115AD(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            //'----------------------------Sch CG-Note112AForCashWithheldAmt TABLE-----------------------------

            checked
            {
                int i;
                int j;
                {
                    var withBlock = sprCG112A_Sheet1;
                    var loopTo = withBlock.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo; i++)
                    {
                        j = i + 3;
                        var table = document.Sections[1].Tables[12];
                        if (i < sprCG112A_Sheet1.NonEmptyRowCount - 1)
                            table.AddRow(true, true);
                        table[j, 0].AddParagraph().AppendText(withBlock.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                        table[j, 1].AddParagraph().AppendText(withBlock.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                        table[j, 2].AddParagraph().AppendText(withBlock.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                        table[j, 3].AddParagraph().AppendText(withBlock.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                        table[j, 4].AddParagraph().AppendText(withBlock.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                        table[j, 5].AddParagraph().AppendText(withBlock.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                        table[j, 6].AddParagraph().AppendText(withBlock.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                        table[j, 7].AddParagraph().AppendText(withBlock.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                        table[j, 8].AddParagraph().AppendText(withBlock.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                        table[j, 9].AddParagraph().AppendText(withBlock.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                        table[j, 10].AddParagraph().AppendText(withBlock.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                        table[j, 11].AddParagraph().AppendText(withBlock.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                        table[j, 12].AddParagraph().AppendText(withBlock.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                        table[j, 13].AddParagraph().AppendText(withBlock.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                        table[j, 14].AddParagraph().AppendText(withBlock.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
                    }
                }
                bookmarkNavigator.MoveToBookmark("B1");
                bookmarkNavigator.InsertText(Conversions.ToString(txtSaleValue112A.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("B2");
                bookmarkNavigator.InsertText(Conversions.ToString(txtCostAcqWithoutIndx112A.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("B3");
                bookmarkNavigator.InsertText(Conversions.ToString(txtAcquisitionCost112A.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("B4");
                bookmarkNavigator.InsertText(Conversions.ToString(txtLTCGBeforelowerB1B2112A.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("B5");
                bookmarkNavigator.InsertText(Conversions.ToString(txtFMV112A.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("B6");
                bookmarkNavigator.InsertText(Conversions.ToString(txtFairMktValueCapAst112A.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("B7");
                bookmarkNavigator.InsertText(Conversions.ToString(txtExpExclCnctTransfer112A.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("B8");
                bookmarkNavigator.InsertText(Conversions.ToString(txtDeductions112A.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("B9");
                bookmarkNavigator.InsertText(Conversions.ToString(txtBalance112A.Text)).ApplyCharacterFormat(characterformat);
                //'------------------------------------------------------------------------------------------

                //'----------------------------Sch CG-Note115AD TABLE-----------------------------

                int loopTo1 = sprCG115AD_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    j = i + 3;
                    var table = document.Sections[1].Tables[14];
                    if (i < sprCG115AD_Sheet1.NonEmptyRowCount - 1)
                        table.AddRow(true, true);
                    table[j, 0].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    table[j, 1].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    table[j, 2].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    table[j, 3].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    table[j, 4].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    table[j, 5].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    table[j, 6].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    table[j, 7].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                    table[j, 8].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                    table[j, 9].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                    table[j, 10].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                    table[j, 11].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                    table[j, 12].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                    table[j, 13].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                }
                bookmarkNavigator.MoveToBookmark("A1");
                bookmarkNavigator.InsertText(Conversions.ToString(txtSaleValue115AD.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("A2");
                bookmarkNavigator.InsertText(Conversions.ToString(txtCostAcqWithoutIndx115AD.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("A3");
                bookmarkNavigator.InsertText(Conversions.ToString(txtAcquisitionCost115AD.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("A4");
                bookmarkNavigator.InsertText(Conversions.ToString(txtLTCGBeforelowerB1B2115AD.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("A5");
                bookmarkNavigator.InsertText(Conversions.ToString(txtFMV115AD.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("A6");
                bookmarkNavigator.InsertText(Conversions.ToString(txtFairMktValueCapAst115AD.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("A7");
                bookmarkNavigator.InsertText(Conversions.ToString(txtExpExclCnctTransfer115AD.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("A8");
                bookmarkNavigator.InsertText(Conversions.ToString(txtDeductions115AD.Text)).ApplyCharacterFormat(characterformat);

                bookmarkNavigator.MoveToBookmark("A9");
                bookmarkNavigator.InsertText(Conversions.ToString(txtBalance115AD.Text)).ApplyCharacterFormat(characterformat);
                //'------------------------------------------------------------------------------------------

                //'---------------------24-VDAIncomeinSpecialGovSec.xlsx TABLE-----------------------------

                int loopTo2 = sprVDA_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    j = i + 3;
                    var table = document.Sections[1].Tables[16];
                    if (i < sprVDA_Sheet1.NonEmptyRowCount - 1)
                        table.AddRow(true, true);
                    table[j, 0].AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(characterformat);
                    table[j, 1].AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    table[j, 2].AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    table[j, 3].AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    table[j, 4].AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    table[j, 5].AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    table[j, 6].AddParagraph().AppendText(sprVDA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                }
                bookmarkNavigator.MoveToBookmark("SchVDATotalBP");
                bookmarkNavigator.InsertText(Conversions.ToString(txtTotalVDABP.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchVDATotalCG");
                bookmarkNavigator.InsertText(Conversions.ToString(txtTotalVDACG.Text)).ApplyCharacterFormat(characterformat);
                //'------------------------------------------------------------------------------------------

                //'---------------------80GGCDonation_AmountPaidBystateGov.xlsx TABLE-----------------------------

                int loopTo3 = spr80GGC_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo3; i++)
                {
                    j = i + 4;
                    var table = document.Sections[1].Tables[18];
                    if (i < spr80GGC_Sheet1.NonEmptyRowCount - 1)
                        table.AddRow(true, true);
                    table[j, 0].AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(characterformat);
                    table[j, 1].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    table[j, 2].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    table[j, 3].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    table[j, 4].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    table[j, 5].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    table[j, 6].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    table[j, 7].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    table[j, 7].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                    table[j, 8].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                }
                bookmarkNavigator.MoveToBookmark("Sch80GGCCash");
                bookmarkNavigator.InsertText(Conversions.ToString(txt80GGCCash.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GGCOther");
                bookmarkNavigator.InsertText(Conversions.ToString(txt80GGCOther.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GGCTotal");
                bookmarkNavigator.InsertText(Conversions.ToString(txt80GGCTotal.Text)).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("Sch80GGCEligible");
                bookmarkNavigator.InsertText(Conversions.ToString(txt80GGCeligibleamt.Text)).ApplyCharacterFormat(characterformat);

                //'------------------------------------------------------------------------------------------
                //'--------80DDNLandAmt_HUF_DependentDisabilityDetails-------------

                int loopTo4 = spr80DD_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo4; i++)
                {
                    j = i + 3;
                    var table = document.Sections[1].Tables[20];
                    if (i < spr80DD_Sheet1.NonEmptyRowCount - 1)
                        table.AddRow(true, true);
                    table[j, 0].AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(characterformat);
                    table[j, 1].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    table[j, 2].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    table[j, 3].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    table[j, 4].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    table[j, 5].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    table[j, 6].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    table[j, 7].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    table[j, 8].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                    table[j, 9].AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                }
                //'------------------------------------------------------------------------------------------
                //'-----80U_Expenditure_DissabilityPercentage_PermanentOrSeverePermDissability-------------

                int loopTo5 = spr80U_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo5; i++)
                {
                    j = i + 3;
                    var table = document.Sections[1].Tables[21];
                    if (i < spr80U_Sheet1.NonEmptyRowCount - 1)
                        table.AddRow(true, true);
                    table[j, 0].AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(characterformat);
                    table[j, 1].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    table[j, 2].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    table[j, 3].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    table[j, 4].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    table[j, 5].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    table[j, 6].AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                }
            }
        }
    }
}
