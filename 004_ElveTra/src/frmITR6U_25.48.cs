/*
 * Part of a Windows Forms form that fills derived cells on a spreadsheet sheet, keeps a deduction
 * text box in step with another, steps through the form's tabs, and builds a Word report from a
 * template. The report path loads the template once, then passes the same bookmark navigator,
 * character format and document by ref through a fixed series of populate methods, each writing
 * its own bookmarks, before saving under a name built from the PAN and assessment year.
 */
using System;
using System.Diagnostics;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using FarPoint.Win.Spread;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Fills rows 7 and 8 of the given column from rows 3 and 6 at a rate fixed per column; the
        /// row 8 rate is always half the row 7 rate. Columns outside 2 to 7 are left unchanged.
        /// Math.Round uses banker's rounding, so exact halves go to the even number. Example for
        /// column 4: row 3 of 1234 gives 1234 × 0.4 = 493.6, stored as 494, and row 6 of 1234 gives
        /// 246.8, stored as 247.
        /// </summary>
        void DOACalculation(int intCol)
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

        private void txtTotalDedcuctionAllowable_TextChanged(System.Object sender, System.EventArgs e)
        {
            // Val reads only the leading numeric part of the text and yields 0 when there is none,
            // so "12abc" copies across as "12" and an empty box as "0".
            txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtTotalDedcuctionAllowable.Text));
        }

        private void TabControl1_Click(System.Object sender, System.EventArgs e)
        {
            // The checked cast throws OverflowException instead of wrapping if the index does not
            // fit in a short.
            SetSpreadWidth(checked((short)TabControl1.SelectedIndex));
        }

        private void btnPrev_Click(System.Object sender, System.EventArgs e)
        {
            // At the first tab the click does nothing, keeping SelectTab within range.
            if (TabControl1.SelectedIndex > 0)
            {
                TabControl1.SelectTab(checked(TabControl1.SelectedIndex - 1));
            }
        }

        private void btnNext_Click(System.Object sender, System.EventArgs e)
        {
            // At the last tab (index TabCount - 1) the click does nothing.
            if (TabControl1.SelectedIndex < checked(TabControl1.TabCount - 1))
            {
                TabControl1.SelectTab(checked(TabControl1.SelectedIndex + 1));
            }
        }

        void WordPrint()
        {
            // With no PAN the method returns before the wait cursor is set or the template is
            // opened, because the PAN is part of the output file name.
            if (Operators.CompareString(txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                return;
            }
            Cursor = Cursors.WaitCursor;
            WordDocument doc1 = new WordDocument(Application.StartupPath + @"\Report\ITR6-25", Syncfusion.DocIO.FormatType.Docx);
            BookmarksNavigator bkm1 = new BookmarksNavigator(doc1);
            // WCF1 (9 pt) formats nearly all inserted text; WCF99 (12 pt) is passed only to the
            // house-property section.
            WCharacterFormat WCF1 = new WCharacterFormat(doc1);
            WCharacterFormat WCF99 = new WCharacterFormat(doc1);
            WCF1.Bold = false;
            WCF1.FontSize = 9f;
            WCF1.FontName = "Times New Roman";
            WCF99.Bold = false;
            WCF99.FontSize = 12f;
            WCF99.FontName = "Times New Roman";
            // Every populate call shares the one navigator and document, so each writes into the
            // same in-memory template before the single save below.
            PopulateWordPI(ref bkm1, ref WCF1, ref doc1);
            PopulateWordBS(ref bkm1, ref WCF1, ref doc1);
            PopulateWordPL(ref bkm1, ref WCF1, ref doc1);
            PopulateWordOI(ref bkm1, ref WCF1, ref doc1);
            Populate_OL(ref bkm1, ref WCF1, ref doc1);
            PopulateWordQDByProduct(ref bkm1, ref WCF1, ref doc1);
            PopulateWordQDRawMaterial(ref bkm1, ref WCF1, ref doc1);
            PopulateWordQDTrading(ref bkm1, ref WCF1, ref doc1);
            PopulateWordBankSchedule_TDS_TI(ref bkm1, ref WCF1, ref doc1);
            PopulateWordSchHP(ref bkm1, ref WCF1, ref doc1, ref WCF99);
            PopulateWordBP(ref bkm1, ref WCF1, ref doc1);
            PopulateWordDPM_DEP(ref bkm1, ref WCF1, ref doc1);
            PopulateWordCG(ref bkm1, ref WCF1, ref doc1);
            PopulateIAS_BS_PL(ref bkm1, ref WCF1, ref doc1);
            PopulateWord80GA_GB_GC_GD(ref bkm1, ref WCF1, ref doc1);
            PopulateWordOS_CYLA_BFLA_CFL_UD(ref bkm1, ref WCF1, ref doc1);
            PopulateWord80IA_VIA(ref bkm1, ref WCF1, ref doc1);
            PopulateWordSI_ICDS_EI_GST_FD(ref bkm1, ref WCF1, ref doc1);
            PopulateWord_MAT(ref bkm1, ref WCF1, ref doc1);
            PopulateWordSchDDT_BBS_FSI_TR_PTI_FA_GST_FD(ref bkm1, ref WCF1, ref doc1);
            populateword_SH1_SH2(ref bkm1, ref WCF1, ref doc1);
            populateword_AL1_Al2(ref bkm1, ref WCF1, ref doc1);
            PopulateWord_112A(ref bkm1, ref WCF1, ref doc1);
            // The print timestamp goes into the footer bookmark only when the box is checked,
            // formatted with the current culture's date and time pattern.
            if (chkprintdate.Checked == true)
            {
                bkm1.MoveToBookmark("FooterPrintdate");
                bkm1.InsertText("Printed by GalreRen-" + DateTime.Now.ToString()).ApplyCharacterFormat(WCF1);
            }

            // The .docx is saved first, so the PDF step and the shell open both work from a file
            // already on disk.
            doc1.Save(Application.StartupPath + @"\ITRWord\ITR6-25-" + txtPAN.Text + @" AY " + Strings.Left(TPITRMod1.strAY, 4) + ".docx");
            if (chkPDF.Checked == true)
            {
                // ConvertPDF receives the path without the .docx extension.
                TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\ITR6-25-" + txtPAN.Text + @" AY " + Strings.Left(TPITRMod1.strAY, 4));
            }
            else
            {
                // Process.Start hands the saved file to the shell, which opens it in the default
                // handler for .docx.
                Process.Start(Application.StartupPath + @"\ITRWord\ITR6-25-" + txtPAN.Text + @" AY " + Strings.Left(TPITRMod1.strAY, 4) + ".docx");
            }
        }
    }
}
