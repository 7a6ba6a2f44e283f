/*
 * Event handlers for an ITR-6 entry form that keep derived total boxes in step with grid and text
 * inputs, and that save the return to a file. Grid change handlers re-sum one column into a total
 * box, and the 115TD text handler recomputes a chain of sums and differences that ends in a net
 * amount clamped at zero. Saving checks the assessment year, the dates in the capital-gains grids
 * and the shared folder path, then builds a file name from the return type and writes it through
 * GenerateJson, optionally also storing it in the database.
 */
using System;
using System.Drawing;
using System.IO;

using System.Linq;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;


namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {

        private void spr115TDPaymentDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The total is rebuilt from scratch on every change by summing column 4 across the
            // used rows.
            txt115TD_11.Text = "";
            // With no used rows loopTo is -1 and the loop does not run; Conversions.ToShort throws
            // if the count leaves the short range.
            var loopTo = Conversions.ToShort(spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1);
            // Each pass re-parses the box with Val and adds the cell, e.g. cells 100 and 50 give
            // "100" and then "150".
            for (var i = 0; i <= loopTo; i++)
                txt115TD_11.Text = Conversions.ToString(Conversion.Val(txt115TD_11.Text) + Conversion.Val(spr115TDPaymentDetails_Sheet1.Cells[(int)i, 4].Value));
        }

        private void txt115TD_1_TextChanged(object sender, EventArgs e)
        {
            // Boxes 3 and 4iv are computed first because box 6 reads them next.
            txt115TD_3.Text = Conversions.ToString(Conversion.Val(txt115TD_1.Text) + Conversion.Val(txt115TD_2.Text));
            txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(txt115TD_4i.Text) + Conversion.Val(txt115TD_4ii.Text) + Conversion.Val(txt115TD_4iii.Text));
            txt115TD_6.Text = Conversions.ToString(Conversion.Val(txt115TD_3.Text) - Conversion.Val(txt115TD_4iv.Text) - Conversion.Val(txt115TD_5.Text));
            txt115TD_10.Text = Conversions.ToString(Conversion.Val(txt115TD_7.Text) + Conversion.Val(txt115TD_8.Text));
            // Box 11 holds the payment-grid total kept by the grid change handler.
            txt115TD_12.Text = Conversions.ToString(Conversion.Val(txt115TD_10.Text) - Conversion.Val(txt115TD_11.Text));
            // A negative result is clamped, e.g. box 10 = 500 and box 11 = 800 give -300, shown as
            // 0.
            if (Conversion.Val(txt115TD_12.Text) < 0)
                txt115TD_12.Text = Conversions.ToString(0);
            txtNetTaxpay115TD.Text = Conversions.ToString(Conversion.Val(txt115TD_12.Text));
        }

        private void sprEmtDTAA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Resets to 0, then adds column 0 of every used row.
            txtExemptDTAA.Text = Conversions.ToString(0);
            var loopTo = this.sprEmtDTAA_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo; i++)
                txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(sprEmtDTAA_Sheet1.Cells[i, 0].Value));

        }

        private void sprEmtDTAA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // A chosen item such as "A - B" is split at the hyphen: "A" stays in column 2 and "B"
            // goes to column 3; with "A - B - C" only "B" reaches column 3.
            if (sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                string str = sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
                sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }
        private void PicFillFrmComputation_Click(object sender, EventArgs e)
        {
            Cursor = Cursors.WaitCursor;
            // Clearing comes before filling so that no earlier values remain.
            this.ClearForm();
            this.FillFromDataBase();
            Cursor = Cursors.Default;
            this.lblFillFrom.Text = "Filled From Computation";
            this.lblFillFrom.ForeColor = Color.Blue;
        }
        private void PicSave_Click(object sender, EventArgs e)
        {

            // The flag is set before any check, so it stays true even when the save stops early.
            blnSaveReturn = true;
            string strFileName, strFolderName;

            // This is an ordinal text comparison, so any year string sorting at or after "2026-27"
            // stops the save.
            if (Operators.CompareString(TPITRMod1.strAY, "2026-27", false) >= 0)
            {
                TPITRMod1.OldITRMsg();
                return;
            }

            var loopTo = this.sprSTCGLand_Sheet1.NonEmptyColumnCount - 1;
            for (i = 4; i <= loopTo; i++)
            {
                // A column with a positive amount in row 4 needs valid dates in rows 14 and 15;
                // answering Yes stops the save, and any other answer goes on checking.
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) > 0d && (!Information.IsDate(sprSTCGLand_Sheet1.Cells[14, i].Text) | !Information.IsDate(sprSTCGLand_Sheet1.Cells[15, i].Text)))
                {
                    if (TPITRMod1.ShowDialogMSG("In Schedule CG (STCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
                        return;
                }
            }

            var loopTo1 = this.sprLTCGLand_Sheet1.NonEmptyColumnCount - 1;
            for (i = 4; i <= loopTo1; i++)
            {
                // The LTCG grid uses rows 15 and 16 for its dates.
                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) > 0d && (!Information.IsDate(sprLTCGLand_Sheet1.Cells[15, i].Text) | !Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text)))
                {
                    if (TPITRMod1.ShowDialogMSG("In Schedule CG (LTCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
                        return;
                }
            }

            if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
            {
                Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly);
                return;
            }

            // The suffix marks the return type, e.g. Revised for assessee 12 and year "2025-26"
            // gives DBPath\ITR\ITR-6 12 2025-26R.
            if (Operators.CompareString(this.cboReturnType.Text, "Revised", false) == 0)
            {
                strFileName = TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            }
            else if (Operators.CompareString(this.cboReturnType.Text, "Rectification", false) == 0)
            {
                strFileName = TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "T";
            }
            else if (Operators.CompareString(this.cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
            {
                strFileName = TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            }
            else
            {
                strFileName = TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            }

            strFolderName = TPITRMod1.DBPath + @"\ITR";
            if (Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(strFolderName) == false)
                Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(strFolderName);

            // An existing file is deleted so that GenerateJson writes into a fresh one.
            if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strFileName))
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFileName);

            // A failure only shows an error; the database step and the label update still run.
            if (GenerateJson(strFileName) == false)
                TPITRMod1.ShowErrorMessage("");

            if (TPITRMod1.blnSaveinDB)
            {
                clsSaveXMLtoDB obj = new clsSaveXMLtoDB();
                obj.savefilestoDB("ITR6", strFileName);
            }

            this.lblFillFrom.Text = "Form Saved";
            this.lblFillFrom.ForeColor = Color.Red;
        }
        private void PicValidateData_Click(object sender, EventArgs e)
        {
            CheckJsonFileForValidation(0);
        }
    }
}
