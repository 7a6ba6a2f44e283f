/*
 * Event handlers for the ITR-6 form keep running totals and derived amounts in step with
 * spreadsheet and text box edits, split combo picks into two cells, refill the form from
 * computation data and save it. Totals are rebuilt from scratch on each change, so they never
 * depend on the previous total. PicSave_Click first checks capital-gains dates, then builds a file
 * path from the return type, writes JSON there and, if enabled, stores that file in the database.
 * The loop counter i is a shared field reused by several handlers.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR6_26
    {
        private void spr115TDPaymentDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Column 4 of every non-empty row is added up. Val reads leading digits and gives 0
            // for blank or non-numeric text, so stray text never throws.
            txt115TD_11.Text = "";
            for (int j = 0, loopTo = spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1; j <= loopTo; j++)
                txt115TD_11.Text = Conversions.ToString(Conversion.Val(txt115TD_11.Text) + Conversion.Val(spr115TDPaymentDetails_Sheet1.Cells[j, 4].Value));
        }

        private void txt115TD_1_TextChanged(object sender, EventArgs e)
        {
            // Each result is written back as text and then read again by later lines, so this
            // order matters: 3 and 4iv must be set before 6, and 10 before 12. Example: 1=100 and
            // 2=50 give 3=150.
            txt115TD_3.Text = Conversions.ToString(Conversion.Val(txt115TD_1.Text) + Conversion.Val(txt115TD_2.Text));
            txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(txt115TD_4i.Text) + Conversion.Val(txt115TD_4ii.Text) + Conversion.Val(txt115TD_4iii.Text));
            txt115TD_6.Text = Conversions.ToString(Conversion.Val(txt115TD_3.Text) - Conversion.Val(txt115TD_4iv.Text) - Conversion.Val(txt115TD_5.Text));
            txt115TD_10.Text = Conversions.ToString(Conversion.Val(txt115TD_7.Text) + Conversion.Val(txt115TD_8.Text));
            // Tax payable is 10 minus the payments total in txt115TD_11, floored at zero. Example:
            // 10=500 and 11=700 give -200, which becomes 0.
            txt115TD_12.Text = Conversions.ToString(Conversion.Val(txt115TD_10.Text) - Conversion.Val(txt115TD_11.Text));
            if (Conversion.Val(txt115TD_12.Text) < 0)
                txt115TD_12.Text = Conversions.ToString(0);
            txtNetTaxpay115TD.Text = Conversions.ToString(Conversion.Val(txt115TD_12.Text));
        }

        private void sprEmtDTAA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Column 0 of each non-empty row is summed, with the total restarting at 0 on every
            // change.
            txtExemptDTAA.Text = Conversions.ToString(0);
            int loopTo = sprEmtDTAA_Sheet1.NonEmptyRowCount - 1;
            i = 0;
            while (i <= loopTo)
            {
                txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(sprEmtDTAA_Sheet1.Cells[i, 0].Value));
                i += 1;
            }
        }

        private void sprEmtDTAA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // A pick such as "AB - Name" is split at the hyphen: "AB" stays in column 2 and "Name"
            // goes to column 3. Any text after a second hyphen is dropped.
            if (sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                string s = sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
                sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }

        private void PicFillFrmComputation_Click(object sender, EventArgs e)
        {
            // The form is cleared before filling, so fields the fill does not touch keep no
            // earlier values.
            Cursor = Cursors.WaitCursor;

            // Form Clear
            ClearForm();

            // fill from data base
            FillFromDataBase();

            Cursor = Cursors.Default;
            lblFillFrom.Text = "Filled From Computation";
            lblFillFrom.ForeColor = Color.Blue;
            return;
        }

        private void PicSave_Click(object sender, EventArgs e)
        {
            string strPath, strprintPath;
            blnSaveReturn = true;
            int loopTo = sprSTCGLand_Sheet1.NonEmptyColumnCount - 1;
            i = 4;
            while (i <= loopTo)
            {
                // Operator precedence makes this "amount in row 4 > 0 AND (row 14 or row 15 is not
                // a date)". Columns start at 4. The save stops only if the dialog returns Yes;
                // otherwise checking carries on.
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) > 0 && !Information.IsDate(sprSTCGLand_Sheet1.Cells[14, i].Text) | !Information.IsDate(sprSTCGLand_Sheet1.Cells[15, i].Text))
                {
                    if (TPITRMod1.ShowDialogMSG("In Schedule CG (STCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
                    {
                        return;
                    }
                }

                i += 1;
            }
            int loopTo1 = sprLTCGLand_Sheet1.NonEmptyColumnCount - 1;
            i = 4;
            while (i <= loopTo1)
            {
                // This sheet uses the same amount row, but its dates are in rows 15 and 16.
                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) > 0 && !Information.IsDate(sprLTCGLand_Sheet1.Cells[15, i].Text) | !Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text))
                {
                    if (TPITRMod1.ShowDialogMSG("In Schedule CG (LTCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
                    {
                        return;
                    }
                }

                i += 1;
            }
            // A null or empty shared path stops the save before any file work.
            if ((TPITRMod1.DBPath ?? "") == "")
            {
                Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly);
                return;
            }
            // The return type adds a suffix (R, T or D) to the file name, so each kind of return
            // for the same assessee and year gets its own file. Any other type gets no suffix.
            if ((cboReturnType.Text ?? "") == "Revised")
            {
                strPath = (TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY  + "R");
            }
            else if ((cboReturnType.Text ?? "") == "Rectification")
            {
                strPath = (TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY  + "T");
            }
            else if ((cboReturnType.Text ?? "") == "Defective Return u/s139(9)")
            {
                strPath = (TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY  + "D");
            }
            else
            {
                strPath = (TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY );
            }
            strprintPath = (TPITRMod1.DBPath + @"\ITR");
            // The ITR folder is created first because strPath lies inside it.
            if (!Directory.Exists(strprintPath))
            {
                Directory.CreateDirectory(strprintPath);
            }
            // Any existing file is removed so GenerateJson writes a fresh one.
            if (System.IO.File.Exists(strPath))
            {
                System.IO.File.Delete(strPath);
            }
            // If generation fails, an error message is shown, but execution still goes on to the
            // database step and the "Form Saved" label.
            if (!GenerateJson(strPath))
                TPITRMod1.ShowErrorMessage("");

            if (TPITRMod1.blnSaveinDB)
            {
                clsSaveXMLtoDB objsaveDB = new clsSaveXMLtoDB();
                objsaveDB.savefilestoDB("ITR6", strPath);
            }
            lblFillFrom.Text = "Form Saved";
            lblFillFrom.ForeColor = Color.Red;
        }

        private void PicValidateData_Click(object sender, EventArgs e)
        {
            CheckJsonFileForValidation(0);
        }
    }
}
