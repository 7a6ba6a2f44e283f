/*
 * Event handlers for an ITR-6 form keep totals in sync with spreadsheet grids and text boxes, and
 * also fill, save and validate the return. Grid change handlers re-sum one column into a total
 * text box. The 115TD text handler derives the dependent lines in a fixed chain. Saving checks the
 * assessment year, the capital-gains dates and the shared folder path. It then builds a file name
 * from the return type, assessee number and year, and writes JSON to that path, using shared state
 * in TPITRMod1.
 */
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR6U_25 : Form
    {

        /// <summary>
        /// Re-sums column 4 over every non-empty row, accumulating through the text box itself;
        /// cells that do not parse count as 0 under Val, so rows of 100 and 250 give "350".
        /// </summary>
        private void spr115TDPaymentDetails_Change(object sender, ChangeEventArgs e)
        {
            txt115TD_11.Text = "";
            var loopTo = (short)(spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txt115TD_11.Text = Conversions.ToString(Conversion.Val(txt115TD_11.Text) + Conversion.Val(spr115TDPaymentDetails_Sheet1.Cells[i, 4].Value));
        }

        private void txt115TD_1_TextChanged(object sender, EventArgs e)
        {
            txt115TD_3.Text = Conversions.ToString(Conversion.Val(txt115TD_1.Text) + Conversion.Val(txt115TD_2.Text));
            txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(txt115TD_4i.Text) + Conversion.Val(txt115TD_4ii.Text) + Conversion.Val(txt115TD_4iii.Text));
            txt115TD_6.Text = Conversions.ToString(Conversion.Val(txt115TD_3.Text) - Conversion.Val(txt115TD_4iv.Text) - Conversion.Val(txt115TD_5.Text));
            txt115TD_10.Text = Conversions.ToString(Conversion.Val(txt115TD_7.Text) + Conversion.Val(txt115TD_8.Text));
            txt115TD_12.Text = Conversions.ToString(Conversion.Val(txt115TD_10.Text) - Conversion.Val(txt115TD_11.Text));
            // Net payable never goes negative; for example, 10 = 500 and 11 = 700 gives -200,
            // which is clamped to 0.
            if (Conversion.Val(txt115TD_12.Text) < 0d)
                txt115TD_12.Text = Conversions.ToString(0);
            txtNetTaxpay115TD.Text = Conversions.ToString(Conversion.Val(txt115TD_12.Text));
        }

        /// <summary>
        /// Sums column 0 using the class-level counter i rather than a local; the checked increment
        /// throws on overflow.
        /// </summary>
        private void sprEmtDTAA_Change(object sender, ChangeEventArgs e)
        {
            txtExemptDTAA.Text = Conversions.ToString(0);
            var loopTo = sprEmtDTAA_Sheet1.NonEmptyRowCount - 1;
            i = 0;
            while (i <= loopTo)
            {
                txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(sprEmtDTAA_Sheet1.Cells[i, 0].Value));
                i = checked(i + 1);
            }
        }

        private void sprEmtDTAA_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // Splits a "code - text" pick so that "A - B" puts "A" in column 2 and "B" in column
            // 3; pieces after a second hyphen are dropped.
            if (sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                string strDD = sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
                sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(strDD, "-")[0]);
                sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(strDD, "-")[1]);
            }
        }

        private void PicFillFrmComputation_Click(System.Object eventSender, System.EventArgs eventArgs)
        {
            Cursor = Cursors.WaitCursor;
            // Clearing first keeps earlier entries from mixing with the computation data.
            ClearForm();
            FillFromDataBase();
            Cursor = Cursors.Default;
            lblFillFrom.Text = "Filled From Computation";
            lblFillFrom.ForeColor = Color.Blue;
        }

        private void PicSave_Click(System.Object eventSender, System.EventArgs eventArgs)
        {
            blnSaveReturn = true;

            // Ordinal string comparison, so "2026-27" and every later year stop the save with a
            // message.
            if (Operators.CompareString(TPITRMod1.strAY, "2026-27", false) >= 0)
            { TPITRMod1.OldITRMsg();
                return;
            }

            // Scans data columns from index 4. When the row 4 amount is positive and either date
            // is invalid, the user is asked. The save is abandoned only on a Yes reply; otherwise
            // checking continues.
            var loopTo = checked(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1);
            for (i = 4; i <= loopTo; i++)
            {
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) > 0d && (!Information.IsDate(sprSTCGLand_Sheet1.Cells[14, i].Text) | !Information.IsDate(sprSTCGLand_Sheet1.Cells[15, i].Text)) && TPITRMod1.ShowDialogMSG("In Schedule CG (STCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
                    return;
            }

            var loopTo1 = checked(sprLTCGLand_Sheet1.NonEmptyColumnCount - 1);
            for (i = 4; i <= loopTo1; i++)
            {
                // Same check for long-term gains, with the dates in rows 15 and 16.
                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) > 0d && (!Information.IsDate(sprLTCGLand_Sheet1.Cells[15, i].Text) | !Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text)) && TPITRMod1.ShowDialogMSG("In Schedule CG (LTCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
                    return;
            }

            if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
            {
                Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly);
                return;
            }

            string path;
            // The suffix R, T or D marks the return type. For example, assessee 12, year
            // "2025-26", revised gives "ITR-6 12 2025-26R" under the ITR folder.
            if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                path = TPITRMod1.DBPath + @"\ITR\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                path = TPITRMod1.DBPath + @"\ITR\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "T";
            else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                path = TPITRMod1.DBPath + @"\ITR\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            else
                path = TPITRMod1.DBPath + @"\ITR\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            string folder = TPITRMod1.DBPath + @"\ITR";
            if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(folder))
                Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(folder);
            // Any existing file is removed so the JSON is written fresh.
            if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(path))
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(path);
            // A failed write shows an error, but the steps below still run.
            if (!GenerateJson(path))
                TPITRMod1.ShowErrorMessage("");
            // Optionally copies the saved file into the database as an ITR6 entry.
            if (TPITRMod1.blnSaveinDB)
            {
                clsSaveXMLtoDB objxml = new clsSaveXMLtoDB();
                objxml.savefilestoDB("ITR6", path);
            }

            lblFillFrom.Text = "Form Saved";
            lblFillFrom.ForeColor = Color.Red;
        }

        private void PicValidateData_Click(System.Object eventSender, System.EventArgs eventArgs)
        {
            CheckJsonFileForValidation(0);
        }
    }
}
