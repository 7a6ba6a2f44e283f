using System;
using System.Diagnostics;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        private void DOACalculation(int intCol)
        {
            if (intCol == 2)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Conversions.ToDouble(sprDOA_Sheet1.Cells[3, intCol].Value) * 0.05);
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Conversions.ToDouble(sprDOA_Sheet1.Cells[6, intCol].Value) * 0.025);
            }

            if (intCol == 3)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Conversions.ToDouble(sprDOA_Sheet1.Cells[3, intCol].Value) * 0.1);
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Conversions.ToDouble(sprDOA_Sheet1.Cells[6, intCol].Value) * 0.05);
            }

            if (intCol == 4)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Conversions.ToDouble(sprDOA_Sheet1.Cells[3, intCol].Value) * 0.4);
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Conversions.ToDouble(sprDOA_Sheet1.Cells[6, intCol].Value) * 0.2);
            }

            if (intCol == 5)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Conversions.ToDouble(sprDOA_Sheet1.Cells[3, intCol].Value) * 0.1);
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Conversions.ToDouble(sprDOA_Sheet1.Cells[6, intCol].Value) * 0.05);
            }

            if (intCol == 6)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Conversions.ToDouble(sprDOA_Sheet1.Cells[3, intCol].Value) * 0.25);
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Conversions.ToDouble(sprDOA_Sheet1.Cells[6, intCol].Value) * 0.125);
            }

            if (intCol == 7)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Conversions.ToDouble(sprDOA_Sheet1.Cells[3, intCol].Value) * 0.2);
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Conversions.ToDouble(sprDOA_Sheet1.Cells[6, intCol].Value) * 0.1);
            }

        }

        private void txtTotalDedcuctionAllowable_TextChanged(object sender, EventArgs e)
        {
            txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtTotalDedcuctionAllowable.Text));
        }

       private void TabControl1_Click(object sender, EventArgs e)
        {
            SetSpreadWidth(System.Convert.ToInt16(TabControl1.SelectedIndex));
        }

        private void btnPrev_Click(object sender, EventArgs e)
        {
            if (TabControl1.SelectedIndex > 0)
            {
                TabControl1.SelectTab(TabControl1.SelectedIndex - 1);
            }
        }

        private void btnNext_Click(object sender, EventArgs e)
        {
            if (TabControl1.SelectedIndex < TabControl1.TabCount - 1)
            {
                TabControl1.SelectTab(TabControl1.SelectedIndex + 1);
            }
        }

        private void WordPrint()
        {
            if (txtPAN.Text == "")
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                return;
            }


            Cursor = Cursors.WaitCursor;
            var oDoc = new Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath + @"\Report\ITR6-24", Syncfusion.DocIO.FormatType.Docx);
            var book = new Syncfusion.DocIO.DLS.BookmarksNavigator(oDoc);
            var mfcharacterformat = new Syncfusion.DocIO.DLS.WCharacterFormat(oDoc);
            var mff1 = new Syncfusion.DocIO.DLS.WCharacterFormat(oDoc);
            mfcharacterformat.Bold = false;
            mfcharacterformat.FontSize = 9f;
            mfcharacterformat.FontName = "Times New Roman";
            mff1.Bold = false;
            mff1.FontSize = 9f;
            mff1.FontName = "Times New Roman";
            PopulateWordPI(ref book, ref mfcharacterformat, ref oDoc);
            PopulateWordBS(ref book, ref mfcharacterformat, ref oDoc);
            PopulateWordPL(ref book, ref mfcharacterformat, ref oDoc);
            PopulateWordOI(ref book, ref mfcharacterformat, ref oDoc);
            Populate_OL(ref book, ref mfcharacterformat, ref oDoc);
            PopulateWordQDByProduct(ref book, ref mfcharacterformat, ref oDoc);
            PopulateWordQDRawMaterial(ref book, ref mfcharacterformat, ref oDoc);
            PopulateWordQDTrading(ref book, ref mfcharacterformat, ref oDoc);
            PopulateWordBankSchedule_TDS_TI(ref book, ref mfcharacterformat, ref oDoc);
            PopulateWordSchHP(ref book, ref mfcharacterformat, ref oDoc, ref mff1);
            PopulateWordBP(ref book, ref mfcharacterformat, ref oDoc);
            PopulateWordDPM_DEP(ref book, ref mfcharacterformat, ref oDoc);
            PopulateWordCG(ref book, ref mfcharacterformat, ref oDoc);
            PopulateIAS_BS_PL(ref book, ref mfcharacterformat, ref oDoc);
            PopulateWord80GA_GB_GC_GD(ref book, ref mfcharacterformat, ref oDoc);
            PopulateWordOS_CYLA_BFLA_CFL_UD(ref book, ref mfcharacterformat, ref oDoc);
            PopulateWord80IA_VIA(ref book, ref mfcharacterformat, ref oDoc);
            PopulateWordSI_ICDS_EI_GST_FD(ref book, ref mfcharacterformat, ref oDoc);
            PopulateWord_MAT(ref book, ref mfcharacterformat, ref oDoc);
            PopulateWordSchDDT_BBS_FSI_TR_PTI_FA_GST_FD(ref book, ref mfcharacterformat, ref oDoc);
            populateword_SH1_SH2(ref book, ref mfcharacterformat, ref oDoc);
            populateword_AL1_Al2(ref book, ref mfcharacterformat, ref oDoc);
            PopulateWord_112A(ref book, ref mfcharacterformat, ref oDoc);

            if (chkprintdate.Checked == true)
            {
                book.MoveToBookmark("FooterPrintdate");
                book.InsertText("Printed by GalreRen-" + DateTime.Now.ToString()).ApplyCharacterFormat(mfcharacterformat);
            }


            oDoc.Save(Application.StartupPath + @"\ITRWord\ITR6-24-" + txtPAN.Text + " AY " + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
            if (chkPDF.Checked == true)
            {
                TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\ITR6-24-" + txtPAN.Text + " AY " + Strings.Left(TPITRMod1.strAY, 4));
            }
            else
            {
                Process.Start(Application.StartupPath + @"\ITRWord\ITR6-24-" + txtPAN.Text + " AY " + Strings.Left(TPITRMod1.strAY, 4) + ".docx");
            }
        }

    }

}
