/*
 * Code-behind for one form: it fills two rounded percentage rows of the DOA spread, mirrors the
 * allowable-deduction total into the Chapter VI-A box, steps through the tabs, and builds the Word
 * report. WordPrint loads a template and passes one bookmark navigator, a 9-point bold format and
 * the document by reference to a fixed chain of Populate calls. It then saves the filled file
 * under a name built from the PAN and assessment year, and either converts it to PDF or opens it.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        /// <summary>
        /// Only columns 2 to 7 are handled; any other column leaves the sheet unchanged. In each
        /// handled column, row 7 becomes row 3 times the column's rate and row 8 becomes row 6
        /// times half that rate, so the first rate is always double the second. Each product goes
        /// to Math.Round through late binding, so the overload is chosen by the product's runtime
        /// type. For a double this rounds to a whole number with midpoint-to-even.
        /// </summary>
        private void DOACalculation(int intCol)
        {
            // Column 2 example: row 3 = 1000 gives 1000 × 0.05 = 50 in row 7. Row 6 = 100 gives
            // 100 × 0.025 = 2.5, which rounds to even, so row 8 gets 2.
            if (Conversions.ToInteger(intCol) == 2)
            {
                sprDOA_Sheet1.Cells[7, Conversions.ToInteger(intCol)].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
                {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, Conversions.ToInteger(intCol)].Value, 0.05)
                }, null, null, null));
                sprDOA_Sheet1.Cells[8, Conversions.ToInteger(intCol)].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
                {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, Conversions.ToInteger(intCol)].Value, 0.025)
                }, null, null, null));
            }
            if (Conversions.ToInteger(intCol) == 3)
            {
                sprDOA_Sheet1.Cells[7, Conversions.ToInteger(intCol)].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
                {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, Conversions.ToInteger(intCol)].Value, 0.1)
                }, null, null, null));
                sprDOA_Sheet1.Cells[8, Conversions.ToInteger(intCol)].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
                {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, Conversions.ToInteger(intCol)].Value, 0.05)
                }, null, null, null));
            }
            // Column 4 has the largest rates. For example, row 6 = 333 gives 333 × 0.2 = 66.6,
            // which rounds to 67 in row 8.
            if (Conversions.ToInteger(intCol) == 4)
            {
                sprDOA_Sheet1.Cells[7, Conversions.ToInteger(intCol)].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
                {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, Conversions.ToInteger(intCol)].Value, 0.4)
                }, null, null, null));
                sprDOA_Sheet1.Cells[8, Conversions.ToInteger(intCol)].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
                {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, Conversions.ToInteger(intCol)].Value, 0.2)
                }, null, null, null));
            }
            if (Conversions.ToInteger(intCol) == 5)
            {
                sprDOA_Sheet1.Cells[7, Conversions.ToInteger(intCol)].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
                {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, Conversions.ToInteger(intCol)].Value, 0.1)
                }, null, null, null));
                sprDOA_Sheet1.Cells[8, Conversions.ToInteger(intCol)].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
                {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, Conversions.ToInteger(intCol)].Value, 0.05)
                }, null, null, null));
            }
            if (Conversions.ToInteger(intCol) == 6)
            {
                sprDOA_Sheet1.Cells[7, Conversions.ToInteger(intCol)].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
                {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, Conversions.ToInteger(intCol)].Value, 0.25)
                }, null, null, null));
                sprDOA_Sheet1.Cells[8, Conversions.ToInteger(intCol)].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
                {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, Conversions.ToInteger(intCol)].Value, 0.125)
                }, null, null, null));
            }
            if (Conversions.ToInteger(intCol) == 7)
            {
                sprDOA_Sheet1.Cells[7, Conversions.ToInteger(intCol)].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
                {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, Conversions.ToInteger(intCol)].Value, 0.2)
                }, null, null, null));
                sprDOA_Sheet1.Cells[8, Conversions.ToInteger(intCol)].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
                {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, Conversions.ToInteger(intCol)].Value, 0.1)
                }, null, null, null));
            }
        }
        /// <summary>
        /// Copies the number on every edit, not the raw text. Conversion.Val reads only the leading
        /// numeric part, so "1500abc" gives "1500", and empty or non-numeric text gives "0".
        /// </summary>
        private void txtTotalDedcuctionAllowable_TextChanged(object sender, EventArgs e)
        {
            txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtTotalDedcuctionAllowable.Text));
        }
        /// <summary>
        /// The selected index is cast to short in a checked context, so an index outside the short
        /// range would throw OverflowException. With no tab selected, -1 is passed unchanged.
        /// </summary>
        private void TabControl1_Click(object sender, EventArgs e)
        {
            SetSpreadWidth(checked((short)TabControl1.SelectedIndex));
        }
        /// <summary>
        /// Moves back one tab and stops at the first one; it does not wrap around to the last tab.
        /// </summary>
        private void btnPrev_Click(object sender, EventArgs e)
        {
            if (TabControl1.SelectedIndex > 0)
            {
                TabControl1.SelectTab(checked(TabControl1.SelectedIndex - 1));
            }
        }
        private void btnNext_Click(object sender, EventArgs e)
        {
            // Stops at the last tab. If there are no tabs, TabCount - 1 is -1 and SelectedIndex is
            // also -1, so the test fails and nothing is selected.
            if (TabControl1.SelectedIndex < checked(TabControl1.TabCount - 1))
            {
                TabControl1.SelectTab(checked(TabControl1.SelectedIndex + 1));
            }
        }
        private void WordPrint()
        {
            // The PAN is part of the output file name, so the report is built only once a PAN has
            // been entered. Otherwise the user just gets a message and nothing is written.
            if (Operators.CompareString(txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly, null);
            }
            else
            {
                this.Cursor = Cursors.WaitCursor;
                // The template path has no extension, so the format is given explicitly as Docx
                // rather than taken from the file name.
                Syncfusion.DocIO.DLS.WordDocument wordDocument = new Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath + "\\Report\\ITR6-26", Syncfusion.DocIO.FormatType.Docx);
                Syncfusion.DocIO.DLS.BookmarksNavigator bookmarksNavigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(wordDocument);
                // Two separate formats are made: 9-point bold for general text and 12-point bold.
                // Only the 12-point one is passed, and only to PopulateWordSchHP.
                Syncfusion.DocIO.DLS.WCharacterFormat wCharacterFormat = new Syncfusion.DocIO.DLS.WCharacterFormat(wordDocument);
                Syncfusion.DocIO.DLS.WCharacterFormat wCharacterFormat2 = new Syncfusion.DocIO.DLS.WCharacterFormat(wordDocument);
                wCharacterFormat.Bold = true;
                wCharacterFormat.FontSize = 9f;
                wCharacterFormat.FontName = "Times New Roman";
                wCharacterFormat2.Bold = true;
                wCharacterFormat2.FontSize = 12f;
                wCharacterFormat2.FontName = "Times New Roman";
                // Every Populate call gets the same navigator, format and document by reference.
                // They run in this fixed order against one in-memory document before it is saved.
                PopulateWordPI(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                PopulateWordBS(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                PopulateWordPL(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                PopulateWordOI(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                Populate_OL(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                PopulateWordQDByProduct(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                PopulateWordQDRawMaterial(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                PopulateWordQDTrading(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                PopulateWordBankSchedule_TDS_TI(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                PopulateWordSchHP(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument, ref wCharacterFormat2);
                PopulateWordBP(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                PopulateWordDPM_DEP(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                PopulateWordCG(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                PopulateIAS_BS_PL(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                PopulateWord80GA_GB_GC_GD(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                PopulateWordOS_CYLA_BFLA_CFL_UD(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                PopulateWord80IA_VIA(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                PopulateWordSI_ICDS_EI_GST_FD(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                PopulateWord_MAT(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                PopulateWordSchDDT_BBS_FSI_TR_PTI_FA_GST_FD(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                populateword_SH1_SH2(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                populateword_AL1_Al2(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                PopulateWord_112A(ref bookmarksNavigator, ref wCharacterFormat, ref wordDocument);
                // The print-date footer is optional. When it is wanted, the text goes at the
                // FooterPrintdate bookmark in the 9-point format, and the current time is
                // formatted with DateTime's default culture-dependent string.
                if (chkprintdate.Checked)
                {
                    bookmarksNavigator.MoveToBookmark("FooterPrintdate");
                    bookmarksNavigator.InsertText("Printed by GalreRen-" + DateTime.Now.ToString()).ApplyCharacterFormat(wCharacterFormat);
                }
                // The output name is "ITR6-26-", then the PAN, then " AY ", then the first four
                // characters of TPITRMod1.strAY, then ".docx". Strings.Left returns the whole
                // string if strAY is shorter than four characters. Saving with the same PAN and
                // year writes to the same path again.
                wordDocument.Save(Application.StartupPath + "\\ITRWord\\ITR6-26-" + txtPAN.Text + " AY " + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
                if (chkPDF.Checked)
                {
                    // ConvertPDF is given the same path but without the ".docx" extension.
                    TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\ITR6-26-" + txtPAN.Text + " AY " + Strings.Left(TPITRMod1.strAY, 4).ToString());
                }
                else
                {
                    // Without PDF output, the saved .docx path is handed to Process.Start so the
                    // user can see the finished report.
                    System.Diagnostics.Process.Start(Application.StartupPath + "\\ITRWord\\ITR6-26-" + txtPAN.Text + " AY " + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
                }
            }
        }
    }
}
