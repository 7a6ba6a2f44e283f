using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        // Methods
        private void PopulateWord_112A(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            int num2;
            int num1 = this.sprCG112A.Sheets[0].NonEmptyRowCount - 1;
            for (int i = 0; i <= num1; i++)
            {
                num2 = i + 3;
                IWTable table3 = document.Sections[1].Tables[0x3c];
                if (i < (this.sprCG112A.Sheets[0].NonEmptyRowCount - 1))
                {
                    table3.AddRow(true, true);
                }
                table3[num2, 0].AddParagraph().AppendText(this.sprCG112A.Sheets[0].Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 1].AddParagraph().AppendText(this.sprCG112A.Sheets[0].Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 2].AddParagraph().AppendText(this.sprCG112A.Sheets[0].Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 3].AddParagraph().AppendText(this.sprCG112A.Sheets[0].Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 4].AddParagraph().AppendText(this.sprCG112A.Sheets[0].Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 5].AddParagraph().AppendText(this.sprCG112A.Sheets[0].Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 6].AddParagraph().AppendText(this.sprCG112A.Sheets[0].Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 7].AddParagraph().AppendText(this.sprCG112A.Sheets[0].Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 8].AddParagraph().AppendText(this.sprCG112A.Sheets[0].Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 9].AddParagraph().AppendText(this.sprCG112A.Sheets[0].Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 10].AddParagraph().AppendText(this.sprCG112A.Sheets[0].Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 11].AddParagraph().AppendText(this.sprCG112A.Sheets[0].Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 12].AddParagraph().AppendText(this.sprCG112A.Sheets[0].Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 13].AddParagraph().AppendText(this.sprCG112A.Sheets[0].Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 14].AddParagraph().AppendText(this.sprCG112A.Sheets[0].Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("B1");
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
            num1 = this.sprCG115AD.Sheets[0].NonEmptyRowCount - 1;
            for (int i = 0; i <= num1; i++)
            {
                num2 = i + 3;
                IWTable table3 = document.Sections[1].Tables[0x3e];
                if (i < (this.sprCG115AD.Sheets[0].NonEmptyRowCount - 1))
                {
                    table3.AddRow(true, true);
                }
                table3[num2, 0].AddParagraph().AppendText(this.sprCG115AD.Sheets[0].Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 1].AddParagraph().AppendText(this.sprCG115AD.Sheets[0].Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 2].AddParagraph().AppendText(this.sprCG115AD.Sheets[0].Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 3].AddParagraph().AppendText(this.sprCG115AD.Sheets[0].Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 4].AddParagraph().AppendText(this.sprCG115AD.Sheets[0].Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 5].AddParagraph().AppendText(this.sprCG115AD.Sheets[0].Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 6].AddParagraph().AppendText(this.sprCG115AD.Sheets[0].Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 7].AddParagraph().AppendText(this.sprCG115AD.Sheets[0].Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 8].AddParagraph().AppendText(this.sprCG115AD.Sheets[0].Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 9].AddParagraph().AppendText(this.sprCG115AD.Sheets[0].Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 10].AddParagraph().AppendText(this.sprCG115AD.Sheets[0].Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 11].AddParagraph().AppendText(this.sprCG115AD.Sheets[0].Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 12].AddParagraph().AppendText(this.sprCG115AD.Sheets[0].Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 13].AddParagraph().AppendText(this.sprCG115AD.Sheets[0].Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 14].AddParagraph().AppendText(this.sprCG115AD.Sheets[0].Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
            }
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
            num1 = this.sprVDA.Sheets[0].NonEmptyRowCount - 1;
            for (int i = 0; i <= num1; i++)
            {
                num2 = i + 3;
                IWTable table3 = document.Sections[1].Tables[64];
                if (i < (this.sprVDA.Sheets[0].NonEmptyRowCount - 1))
                {
                    table3.AddRow(true, true);
                }
                int num3 = i + 1;
                table3[num2, 0].AddParagraph().AppendText(Conversions.ToString(num3)).ApplyCharacterFormat(characterformat);
                table3[num2, 1].AddParagraph().AppendText(this.sprVDA.Sheets[0].Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 2].AddParagraph().AppendText(this.sprVDA.Sheets[0].Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 3].AddParagraph().AppendText(this.sprVDA.Sheets[0].Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 4].AddParagraph().AppendText(this.sprVDA.Sheets[0].Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 5].AddParagraph().AppendText(this.sprVDA.Sheets[0].Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table3[num2, 6].AddParagraph().AppendText(this.sprVDA.Sheets[0].Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchVDATotalBP");
            bookmarkNavigator.InsertText(this.txtTotalVDABP.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVDATotalCG");
            bookmarkNavigator.InsertText(this.txtTotalVDACG.Text).ApplyCharacterFormat(characterformat);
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
            if (this.sprTPSAPaymentDetails.Sheets[0].NonEmptyRowCount > 0)
            {
                bookmarkNavigator.MoveToBookmark("SchTPSA5D1");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[0, 2].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA6D1");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[0, 1].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA7D1");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[0, 0].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA8D1");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[0, 3].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA9D1");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[0, 4].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA5D2");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[1, 2].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA6D2");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[1, 1].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA7D2");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[1, 0].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA8D2");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[1, 3].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA9D2");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[1, 4].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA5D3");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[2, 2].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA6D3");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[2, 1].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA7D3");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[2, 0].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA8D3");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[2, 3].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA9D3");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA5D4");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[3, 2].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA6D4");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[3, 1].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA7D4");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[3, 0].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA8D4");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[3, 3].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA9D4");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA5D5");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[4, 2].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA6D5");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[4, 1].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA7D5");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[4, 0].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA8D5");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[4, 3].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA9D5");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA5D6");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[5, 2].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA6D6");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[5, 1].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA7D6");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[5, 0].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA8D6");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[5, 3].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchTPSA9D6");
                bookmarkNavigator.InsertText(this.sprTPSAPaymentDetails.Sheets[0].Cells[5, 4].Text).ApplyCharacterFormat(characterformat);
            }
            if (this.spr80GGC.Sheets[0].NonEmptyRowCount > 0)
            {
                num1 = this.spr80GGC.Sheets[0].NonEmptyRowCount - 1;
                for (int i = 0; i <= num1; i++)
                {
                    num2 = i + 4;
                    IWTable table3 = document.Sections[1].Tables[0x43];
                    if (i < (this.spr80GGC.Sheets[0].NonEmptyRowCount - 1))
                    {
                        table3.AddRow(true, true);
                    }
                    int num3 = i + 1;
                    table3[num2, 0].AddParagraph().AppendText(Conversions.ToString(num3)).ApplyCharacterFormat(characterformat);
                    table3[num2, 1].AddParagraph().AppendText(this.spr80GGC.Sheets[0].Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 2].AddParagraph().AppendText(this.spr80GGC.Sheets[0].Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 3].AddParagraph().AppendText(this.spr80GGC.Sheets[0].Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 4].AddParagraph().AppendText(this.spr80GGC.Sheets[0].Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 5].AddParagraph().AppendText(this.spr80GGC.Sheets[0].Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 6].AddParagraph().AppendText(this.spr80GGC.Sheets[0].Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 7].AddParagraph().AppendText(this.spr80GGC.Sheets[0].Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 8].AddParagraph().AppendText(this.spr80GGC.Sheets[0].Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 9].AddParagraph().AppendText(this.spr80GGC.Sheets[0].Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                }
                bookmarkNavigator.MoveToBookmark("txt80GGCCash");
                bookmarkNavigator.InsertText(this.txt80GGCCash.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt80GGCOther");
                bookmarkNavigator.InsertText(this.txt80GGCOther.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt80GGCTotal");
                bookmarkNavigator.InsertText(this.txt80GGCTotal.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt80GGCeligibleamt");
                bookmarkNavigator.InsertText(this.txt80GGCeligibleamt.Text).ApplyCharacterFormat(characterformat);
            }
            if (this.sprSch80IAC.Sheets[0].NonEmptyRowCount > 0)
            {
                num1 = this.sprSch80IAC.Sheets[0].NonEmptyRowCount - 1;
                for (int i = 0; i <= num1; i++)
                {
                    num2 = i + 3;
                    IWTable table3 = document.Sections[1].Tables[0x45];
                    if (i < (this.sprSch80IAC.Sheets[0].NonEmptyRowCount - 1))
                    {
                        table3.AddRow(true, true);
                    }
                    int num3 = i + 1;
                    table3[num2, 0].AddParagraph().AppendText(Conversions.ToString(num3)).ApplyCharacterFormat(characterformat);
                    table3[num2, 1].AddParagraph().AppendText(this.sprSch80IAC.Sheets[0].Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 2].AddParagraph().AppendText(this.sprSch80IAC.Sheets[0].Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 3].AddParagraph().AppendText(this.sprSch80IAC.Sheets[0].Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 4].AddParagraph().AppendText(this.sprSch80IAC.Sheets[0].Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 5].AddParagraph().AppendText(this.sprSch80IAC.Sheets[0].Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                }
            }
            if (this.sprsch80LA.Sheets[0].NonEmptyRowCount > 0)
            {
                num1 = this.sprsch80LA.Sheets[0].NonEmptyRowCount - 1;
                for (int i = 0; i <= num1; i++)
                {
                    num2 = i + 3;
                    IWTable table3 = document.Sections[1].Tables[70];
                    if (i < (this.sprsch80LA.Sheets[0].NonEmptyRowCount - 1))
                    {
                        table3.AddRow(true, true);
                    }
                    int num3 = i + 1;
                    table3[num2, 0].AddParagraph().AppendText(Conversions.ToString(num3)).ApplyCharacterFormat(characterformat);
                    table3[num2, 1].AddParagraph().AppendText(this.sprsch80LA.Sheets[0].Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 2].AddParagraph().AppendText(this.sprsch80LA.Sheets[0].Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 3].AddParagraph().AppendText(this.sprsch80LA.Sheets[0].Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 4].AddParagraph().AppendText(this.sprsch80LA.Sheets[0].Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 5].AddParagraph().AppendText(this.sprsch80LA.Sheets[0].Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 6].AddParagraph().AppendText(this.sprsch80LA.Sheets[0].Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 7].AddParagraph().AppendText(this.sprsch80LA.Sheets[0].Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                }
                bookmarkNavigator.MoveToBookmark("txtsch80LATotal");
                bookmarkNavigator.InsertText(this.txtsch80LATotal.Text).ApplyCharacterFormat(characterformat);
            }
            if (this.spr80GGB.Sheets[0].NonEmptyRowCount > 0)
            {
                num1 = this.spr80GGB.Sheets[0].NonEmptyRowCount - 1;
                for (int i = 0; i <= num1; i++)
                {
                    num2 = i + 4;
                    IWTable table3 = document.Sections[1].Tables[72];
                    if (i < (this.spr80GGB.Sheets[0].NonEmptyRowCount - 1))
                    {
                        table3.AddRow(true, true);
                    }
                    table3[num2, 0].AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(characterformat);
                    table3[num2, 1].AddParagraph().AppendText(this.spr80GGB.Sheets[0].Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 2].AddParagraph().AppendText(this.spr80GGB.Sheets[0].Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 3].AddParagraph().AppendText(this.spr80GGB.Sheets[0].Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 4].AddParagraph().AppendText(this.spr80GGB.Sheets[0].Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 5].AddParagraph().AppendText(this.spr80GGB.Sheets[0].Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 6].AddParagraph().AppendText(this.spr80GGB.Sheets[0].Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 7].AddParagraph().AppendText(this.spr80GGB.Sheets[0].Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 8].AddParagraph().AppendText(this.spr80GGB.Sheets[0].Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                    table3[num2, 9].AddParagraph().AppendText(this.spr80GGB.Sheets[0].Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                }
                bookmarkNavigator.MoveToBookmark("txt80GGBCash");
                bookmarkNavigator.InsertText(this.txt80GGBCash.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt80GGBOther");
                bookmarkNavigator.InsertText(this.txt80GGBOther.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt80GGBTotal");
                bookmarkNavigator.InsertText(this.txt80GGBTotal.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt80GGBeligibleamt");
                bookmarkNavigator.InsertText(this.txt80GGBeligibleamt.Text).ApplyCharacterFormat(characterformat);
            }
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
            if (this.spr115TDPaymentDetails.Sheets[0].NonEmptyRowCount > 0)
            {
                bookmarkNavigator.MoveToBookmark("txt115TD_13Date1");
                bookmarkNavigator.InsertText(this.spr115TDPaymentDetails.Sheets[0].Cells[0, 2].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt115TD_13BankName1");
                bookmarkNavigator.InsertText(this.spr115TDPaymentDetails.Sheets[0].Cells[0, 1].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt115TD_13BSR1");
                bookmarkNavigator.InsertText(this.spr115TDPaymentDetails.Sheets[0].Cells[0, 0].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt115TD_13SRN1");
                bookmarkNavigator.InsertText(this.spr115TDPaymentDetails.Sheets[0].Cells[0, 3].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt115TD_13Amt1");
                bookmarkNavigator.InsertText(this.spr115TDPaymentDetails.Sheets[0].Cells[0, 4].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt115TD_13Date2");
                bookmarkNavigator.InsertText(this.spr115TDPaymentDetails.Sheets[0].Cells[1, 2].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt115TD_13BankName2");
                bookmarkNavigator.InsertText(this.spr115TDPaymentDetails.Sheets[0].Cells[1, 1].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt115TD_13BSR2");
                bookmarkNavigator.InsertText(this.spr115TDPaymentDetails.Sheets[0].Cells[1, 0].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt115TD_13SRN2");
                bookmarkNavigator.InsertText(this.spr115TDPaymentDetails.Sheets[0].Cells[1, 3].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt115TD_13Amt2");
                bookmarkNavigator.InsertText(this.spr115TDPaymentDetails.Sheets[0].Cells[1, 4].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt115TD_13Date3");
                bookmarkNavigator.InsertText(this.spr115TDPaymentDetails.Sheets[0].Cells[2, 2].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt115TD_13BankName3");
                bookmarkNavigator.InsertText(this.spr115TDPaymentDetails.Sheets[0].Cells[2, 1].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt115TD_13BSR3");
                bookmarkNavigator.InsertText(this.spr115TDPaymentDetails.Sheets[0].Cells[2, 0].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt115TD_13SRN3");
                bookmarkNavigator.InsertText(this.spr115TDPaymentDetails.Sheets[0].Cells[2, 3].Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("txt115TD_13Amt3");
                bookmarkNavigator.InsertText(this.spr115TDPaymentDetails.Sheets[0].Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
            }
        }
    }
}
