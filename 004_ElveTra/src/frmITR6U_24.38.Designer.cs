using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR6U_24:System.Windows.Forms.Form
    {
        private void DOACalculation(int intCol)
        {
            if (intCol==2)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Convert.ToDecimal(sprDOA_Sheet1.Cells[3, intCol].Value) * 0.05M);
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Convert.ToDecimal(sprDOA_Sheet1.Cells[6, intCol].Value) * 0.025M);
            }

            if (intCol == 3)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Convert.ToDecimal(sprDOA_Sheet1.Cells[3, intCol].Value) * 0.1M);
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Convert.ToDecimal(sprDOA_Sheet1.Cells[6, intCol].Value) * 0.05M);
            }

            if (intCol == 4)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Convert.ToDecimal(sprDOA_Sheet1.Cells[3, intCol].Value) * 0.4M);
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Convert.ToDecimal(sprDOA_Sheet1.Cells[6, intCol].Value) * 0.2M);
            }

            if (intCol == 5)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Convert.ToDecimal(sprDOA_Sheet1.Cells[3, intCol].Value) * 0.1M);
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Convert.ToDecimal(sprDOA_Sheet1.Cells[6, intCol].Value) * 0.05M);
            }

            if (intCol == 6)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Convert.ToDecimal(sprDOA_Sheet1.Cells[3, intCol].Value) * 0.25M);
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Convert.ToDecimal(sprDOA_Sheet1.Cells[6, intCol].Value) * 0.125M);
            }

            if (intCol == 7)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Convert.ToDecimal(sprDOA_Sheet1.Cells[3, intCol].Value) * 0.2M);
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Convert.ToDecimal(sprDOA_Sheet1.Cells[6, intCol].Value) * 0.1M);
            }
        }

        private void txtTotalDedcuctionAllowable_TextChanged(object sender, EventArgs e)
        {

            this.txtDeductionChapVIA.Text = (Convert.ToString(Conversion.Val(this.txtTotalDedcuctionAllowable.Text)));
        }
        private void TabControl1_Click(object sender, EventArgs e)
        {
            SetSpreadWidth(Convert.ToInt16(TabControl1.SelectedIndex));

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
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
                return;
            }

            this.Cursor = Cursors.WaitCursor;

            Syncfusion.DocIO.DLS.WordDocument wdn = new Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath + "\\Report\\ITR6-24", Syncfusion.DocIO.FormatType.Docx);
            Syncfusion.DocIO.DLS.BookmarksNavigator n = new Syncfusion.DocIO.DLS.BookmarksNavigator(wdn);

            Syncfusion.DocIO.DLS.WCharacterFormat f = new Syncfusion.DocIO.DLS.WCharacterFormat(wdn);
            Syncfusion.DocIO.DLS.WCharacterFormat f1 = new Syncfusion.DocIO.DLS.WCharacterFormat(wdn);
            f.Bold = false;
            f.FontSize = (float)(9);
            f.FontName = "Times New Roman";

            f1.Bold = false;
            f1.FontSize = (float)(9);
            f1.FontName = "Times New Roman";

            PopulateWordPI(ref n, ref f, ref wdn);
            PopulateWordBS(ref n, ref f, ref wdn);
            PopulateWordPL(ref n, ref f, ref wdn);
            PopulateWordOI(ref n, ref f, ref wdn);
            Populate_OL(ref n, ref f, ref wdn);
            PopulateWordQDByProduct(ref n, ref f, ref wdn);
            PopulateWordQDRawMaterial(ref n, ref f, ref wdn);
            PopulateWordQDTrading(ref n, ref f, ref wdn);

            PopulateWordBankSchedule_TDS_TI(ref n, ref f, ref wdn);
            PopulateWordSchHP(ref n, ref f, ref wdn, ref f1);
            PopulateWordBP(ref n, ref f, ref wdn);
            PopulateWordDPM_DEP(ref n, ref f, ref wdn);
            PopulateWordCG(ref n, ref f, ref wdn);
            PopulateIAS_BS_PL(ref n, ref f, ref wdn);
            PopulateWord80GA_GB_GC_GD(ref n, ref f, ref wdn);
            PopulateWordOS_CYLA_BFLA_CFL_UD(ref n, ref f, ref wdn);
            PopulateWord80IA_VIA(ref n, ref f, ref wdn);
            PopulateWordSI_ICDS_EI_GST_FD(ref n, ref f, ref wdn);
            PopulateWord_MAT(ref n, ref f, ref wdn);
            PopulateWordSchDDT_BBS_FSI_TR_PTI_FA_GST_FD(ref n, ref f, ref wdn);
            populateword_SH1_SH2(ref n, ref f, ref wdn);
            populateword_AL1_Al2(ref n, ref f, ref wdn);
            PopulateWord_112A(ref n, ref f, ref wdn);


            if (chkprintdate.Checked == true)
            {
                n.MoveToBookmark("FooterPrintdate");
                n.InsertText("Printed by GalreRen-" + DateTime.Now.ToString()).ApplyCharacterFormat(f);
            }
            wdn.Save(Application.StartupPath + "\\ITRWord\\ITR6-24-" + txtPAN.Text + " AY " + Strings.Left(TPITRMod1.strAY, 4) + ".docx");
            if (chkPDF.Checked == true)
            {
                TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\ITR6-24-" + txtPAN.Text + " AY " + Strings.Left(TPITRMod1.strAY, 4));
            }
            else
            {
                System.Diagnostics.Process.Start(Application.StartupPath + "\\ITRWord\\ITR6-24-" + txtPAN.Text + " AY " + Strings.Left(TPITRMod1.strAY, 4) + ".docx");

            }


        }
    }
}
