/*
 * Fills the computed rows of the DOA spread sheet, copies the allowable deduction total into the
 * Chapter VI-A box, steps between tabs, and builds the ITR-6 report. WordPrint needs a PAN, opens
 * the Word template from the Report folder and passes one bookmark navigator, the 9-point Times
 * New Roman format and the document to a fixed sequence of Populate methods that fill its
 * bookmarks. It may stamp a print date in the footer, then saves to the ITRWord folder under a
 * name built from the PAN and the first four characters of TPITRMod1.strAY. Finally it either
 * hands that path to TPITRMod1.ConvertPDF or opens the saved .docx.
 */
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Security;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        /// <summary>
        /// Only columns 2 to 7 are handled; any other column leaves the sheet unchanged. In each
        /// column, row 7 is row 3 times a rate and row 8 is row 6 times half of that rate, both
        /// rounded to whole numbers. For example, in column 4 a row 3 value of 1000 gives 400 in
        /// row 7, and a row 6 value of 500 gives 100 in row 8.
        /// </summary>
        private void DOACalculation(int intCol)
        {
            if (intCol == 2)
            {
                // Cell values are typed as object, so the product is an object too and the
                // Math.Round overload is picked at run time from its type. For a double,
                // Math.Round rounds halves to the even number, so column 6 with 20 in row 6 gives
                // 2.5 and then 2.
                sprDOA_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.05) }, null, null, null));
                sprDOA_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.025) }, null, null, null));
            }

            if (intCol == 3)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.1) }, null, null, null));
                sprDOA_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.05) }, null, null, null));
            }

            if (intCol == 4)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.4) }, null, null, null));
                sprDOA_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.2) }, null, null, null));
            }

            if (intCol == 5)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.1) }, null, null, null));
                sprDOA_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.05) }, null, null, null));
            }

            if (intCol == 6)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.25) }, null, null, null));
                sprDOA_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.125) }, null, null, null));
            }

            if (intCol == 7)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.2) }, null, null, null));
                sprDOA_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.1) }, null, null, null));
            }
        }

        /// <summary>
        /// Keeps the Chapter VI-A deduction box equal to the allowable total on every edit.
        /// </summary>
        private void txtTotalDedcuctionAllowable_TextChanged(object sender, EventArgs e)
        {
            // Val reads only the leading number, so "1500abc" gives 1500 and an empty box gives 0.
            txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtTotalDedcuctionAllowable.Text));
        }

        private void TabControl1_Click(object sender, EventArgs e)
        {
            // The checked cast throws if the tab index does not fit in a short.
            SetSpreadWidth(checked((short)TabControl1.SelectedIndex));
        }

        private void btnPrev_Click(object sender, EventArgs e)
        {
            // On the first tab, Prev does nothing.
            if (TabControl1.SelectedIndex > 0)
            {
                TabControl1.SelectTab(checked(TabControl1.SelectedIndex - 1));
            }
        }

        private void btnNext_Click(object sender, EventArgs e)
        {
            // On the last tab, Next does nothing.
            if (TabControl1.SelectedIndex < checked(TabControl1.TabCount - 1))
            {
                TabControl1.SelectTab(checked(TabControl1.SelectedIndex + 1));
            }
        }

        private void WordPrint()
        {
            // The PAN is part of the output file name, so the report is not built without one.
            if (Operators.CompareString(txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                return;
            }

            Cursor = Cursors.WaitCursor;
            // The template path has no extension, and FormatType.Automatic lets DocIO detect the
            // file's format.
            WordDocument wordDoc = new WordDocument(Application.StartupPath + @"\Report\ITR6-25", FormatType.Automatic);

            BookmarksNavigator bookmarksNavigator = new BookmarksNavigator(wordDoc);
            // charFormat is the 9-point style used by every Populate call, while AllDataFormat is
            // a 12-point style passed only to PopulateWordSchHP.
            WCharacterFormat charFormat = new WCharacterFormat(wordDoc);
            WCharacterFormat AllDataFormat = new WCharacterFormat(wordDoc);

            charFormat.Bold = false;
            charFormat.FontSize = 9;
            charFormat.FontName = "Times New Roman";
            AllDataFormat.Bold = false;
            AllDataFormat.FontSize = 12;
            AllDataFormat.FontName = "Times New Roman";

            // Each call fills bookmarks in the same document through the shared navigator, passed
            // by ref.
            PopulateWordPI(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            PopulateWordBS(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            PopulateWordPL(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            PopulateWordOI(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            Populate_OL(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            PopulateWordQDByProduct(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            PopulateWordQDRawMaterial(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            PopulateWordQDTrading(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            PopulateWordBankSchedule_TDS_TI(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            PopulateWordSchHP(ref bookmarksNavigator, ref charFormat, ref wordDoc, ref AllDataFormat);
            PopulateWordBP(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            PopulateWordDPM_DEP(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            PopulateWordCG(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            PopulateIAS_BS_PL(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            PopulateWord80GA_GB_GC_GD(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            PopulateWordOS_CYLA_BFLA_CFL_UD(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            PopulateWord80IA_VIA(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            PopulateWordSI_ICDS_EI_GST_FD(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            PopulateWord_MAT(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            PopulateWordSchDDT_BBS_FSI_TR_PTI_FA_GST_FD(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            populateword_SH1_SH2(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            populateword_AL1_Al2(ref bookmarksNavigator, ref charFormat, ref wordDoc);
            PopulateWord_112A(ref bookmarksNavigator, ref charFormat, ref wordDoc);

            if (chkprintdate.Checked == true)
            {
                // This text goes at the FooterPrintdate bookmark and uses the current local date
                // and time in the default string format.
                bookmarksNavigator.MoveToBookmark("FooterPrintdate");
                bookmarksNavigator.InsertText("Printed by TaxPro-" + DateTime.Now.ToString()).ApplyCharacterFormat(charFormat);
            }
            // The saved file is named "ITR6-25-" plus the PAN, then " AY " and the first four
            // characters of strAY, with a .docx extension.
            wordDoc.Save(Application.StartupPath + @"\ITRWord\" + "ITR6-25-" + txtPAN.Text + " AY " + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");

            if (chkPDF.Checked == true)
            {
                // ConvertPDF gets the same path without the .docx extension.
                TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + "ITR6-25-" + txtPAN.Text + " AY " + Strings.Left(TPITRMod1.strAY, 4).ToString());
            }
            else
            {
                // Opens the saved document in the application that Windows associates with .docx
                // files.
                Process.Start(Application.StartupPath + @"\ITRWord\" + "ITR6-25-" + txtPAN.Text + " AY " + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
            }
        }
    }
}
