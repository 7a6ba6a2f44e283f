/*
 * Clears and saves an ITR-5 return form and starts its upload. ClearForm walks every spread sheet
 * on every tab and blanks the input cells while keeping header rows, label columns and formula
 * cells. It then rebuilds the "Details" button cells and the single-row sheets. PicSave_Click
 * builds a file path from the shared folder, the assessee number, the assessment year and a suffix
 * for the return type. It then passes that path to GenerateJson and optionally stores the file in
 * the database. PicUploadReturn_Click either opens the online upload form or runs the login worker
 * in the background.
 */
using CellType = FarPoint.Win.Spread.CellType;
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.CSharp;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.FileIO;
using MySql.Data.MySqlClient;
using FileSystem = Microsoft.VisualBasic.FileIO.FileSystem;
using ElveTra.My;
using String = System.String;
using Control = System.Windows.Forms.Control;
using ListBox = System.Windows.Forms.ListBox;
using CheckBox = System.Windows.Forms.CheckBox;
using Interaction = Microsoft.VisualBasic.Interaction;
using Label = System.Windows.Forms.Label;
using TabPage = System.Windows.Forms.TabPage;
using System.IO;

namespace ElveTra
{
    public partial class frmITR5_24
    {
        private void ClearForm()
        {
            grbITRDetails.Visible = false;
            // Passing an empty string resets the ITR details group, which is hidden just above.
            FillITRDetails("");
            foreach (TabPage tp in TabControl1.TabPages)
            {
                foreach (Control ctls in tp.Controls)
                {
                    if (ctls is FpSpread)
                    {
                        // iSkipRow and iSkipCol mark the first row and column that get cleared;
                        // the cells before them are kept. When both stay 0, the sheet is emptied
                        // instead.
                        int iSkipRow = default, iSkipCol = default;
                        switch (((FpSpread)ctls).Name ?? "")
                        {
                            case "sprHouseProperty":
                            case "sprCurrYearSetoff":
                            case "sprSetoffBfLosses":
                            case "sprBfCfLosses":
                            case "sprSetOffCY":
                            case "sprOSAccruDtls":
                            case "sprSchAlMobable":
                            case "sprDeduction35":
                                {
                                    iSkipCol = 1;
                                    break;
                                }

                            case "sprCGSetOffLOsses":
                            case "sprDEP":
                            case "sprDCG":
                                {
                                    iSkipCol = 2;
                                    break;
                                }

                            case "sprSCHAMT":
                                {
                                    iSkipCol = 3;
                                    break;
                                }


                            case "sprSTCG":
                            case "sprLTCG":
                            case "sprOI":
                                {
                                    iSkipCol = 4;
                                    break;
                                }


                            case "sprSchBP":
                                {
                                    iSkipCol = 5;
                                    break;
                                }


                            case "sprOtherGross":
                            case "sprSec160":
                                {
                                    iSkipCol = 1;
                                    break;
                                }


                            // Column 5 of rows 0 and 1 sits inside the kept rows 0–6, so it is
                            // blanked here because the loop below starts at row 7.
                            case "sprSchAMTC":
                                {
                                    ((FpSpread)ctls).ActiveSheet.Cells[0, 5].Text = "";
                                    ((FpSpread)ctls).ActiveSheet.Cells[1, 5].Text = "";
                                    iSkipRow = 7;
                                    iSkipCol = 1;
                                    break;
                                }

                            case "sprLTCGLand":
                            case "sprSTCGLand":
                                {
                                    iSkipRow = 2;
                                    iSkipCol = 4;
                                    break;
                                }

                            case "sprBalanceSheet":
                            case "sprVDA":
                            case "sprPLAccount":
                            case "sprDPM":
                            case "sprDOA":
                            case "sprManuAc":
                            case "sprTrading":
                            case "sprBPSetOff":
                                {
                                    // This continues the control loop, so these sheets are left
                                    // untouched by the clearing below.
                                    continue;
                                }

                            default:
                                {
                                    break;
                                }
                        }

                        // Sheets with no skip settings lose all their rows and get two fresh blank
                        // rows. For example, an unlisted spread falls through the default case
                        // with both values at 0.
                        if (iSkipCol == 0 & iSkipRow == 0)
                        {
                            ((FpSpread)ctls).ActiveSheet.RowCount = 0;
                            ((FpSpread)ctls).ActiveSheet.RowCount = 2;
                        }
                        else
                        {
                            int i, j;
                            // NonEmptyRowCount counts only rows that hold data, so rows past it
                            // are already blank. A sheet with no data gives -1, and the loop does
                            // not run.
                            var loopTo = checked(((FpSpread)ctls).ActiveSheet.NonEmptyRowCount - 1);
                            for (i = iSkipRow; i <= loopTo; i++)
                            {
                                var loopTo1 = checked(((FpSpread)ctls).ActiveSheet.NonEmptyColumnCount - 1);
                                for (j = iSkipCol; j <= loopTo1; j++)
                                {
                                    if (((FpSpread)ctls).ActiveSheet.Cells[i, j].CellType is CellType.CheckBoxCellType)
                                        ((FpSpread)ctls).ActiveSheet.Cells[i, j].Value = false;
                                    // Only cells with an empty or unset formula are cleared, so
                                    // formula cells keep computing totals from the blanked inputs.
                                    // For example, with iSkipCol = 4 on sprSTCG, columns 0–3 stay
                                    // as they are and every non-formula cell from column 4 onward
                                    // is emptied.
                                    if (Operators.CompareString(((FpSpread)ctls).ActiveSheet.Cells[i, j].Formula, "", false) == 0)
                                        ((FpSpread)ctls).ActiveSheet.Cells[i, j].Text = "";
                                }
                            }
                        }
                    }
                }

                // ClearControlText takes its argument by ref as object, so the tab page is first
                // copied into a local variable. It runs for each tab after its spreads have been
                // handled.
                object argctl = tp;
                TPITRMod1.ClearControlText(ref argctl);
            }

            // The assessment year is written back into the first cell of the undisclosed-income
            // sheet after the clearing.
            sprSchUD_Sheet1.Cells[0, 0].Text = TPITRMod1.strAY;
            // Setting the row count to 0 and then 1 drops any extra rows and leaves one empty row
            // in each deduction sheet.
            sprCGDeduction54D_Sheet1.RowCount = 0;
            sprCGDeduction54G_Sheet1.RowCount = 0;
            sprCGDeduction54GA_Sheet1.RowCount = 0;
            sprCGDeduction54D_Sheet1.RowCount = 1;
            sprCGDeduction54G_Sheet1.RowCount = 1;
            sprCGDeduction54GA_Sheet1.RowCount = 1;
            sprVDA_Sheet1.RowCount = 0;
            sprVDA_Sheet1.RowCount = 1;
            // One ButtonCellType instance is shared by every cell below.
            var ButtonCell = new CellType.ButtonCellType();
            ButtonCell.Text = "Details";
            // The button cells in row 12 from column 4 are reset to "Details" buttons with value
            // "0", after the clearing loop blanked them.
            var loopTo2 = checked(sprSTCGLand_Sheet1.ColumnCount - 1);
            for (int i = 4; i <= loopTo2; i++)
            {
                sprSTCGLand_Sheet1.Cells[12, i].CellType = ButtonCell;
                sprSTCGLand_Sheet1.Cells[12, i].Value = "0";
            }

            var loopTo3 = checked(sprLTCGLand_Sheet1.ColumnCount - 1);
            for (int i = 4; i <= loopTo3; i++)
            {
                sprLTCGLand_Sheet1.Cells[13, i].CellType = ButtonCell;
                sprLTCGLand_Sheet1.Cells[13, i].Value = "0";
            }

            // Rows 50, 53 and 61 of column 4 are the only button cells restored on the STCG sheet.
            sprSTCG_Sheet1.Cells[50, 4].CellType = ButtonCell;
            sprSTCG_Sheet1.Cells[50, 4].Value = "0";
            sprSTCG_Sheet1.Cells[53, 4].CellType = ButtonCell;
            sprSTCG_Sheet1.Cells[53, 4].Value = "0";
            sprSTCG_Sheet1.Cells[61, 4].CellType = ButtonCell;
            sprSTCG_Sheet1.Cells[61, 4].Value = "0";
            // The last argument true clears data only, so formatting and cell types stay in place.
            sprDeduct9_Sheet1.ClearRange(0, 0, sprDeduct9_Sheet1.NonEmptyRowCount, sprDeduct9_Sheet1.NonEmptyColumnCount, true);
            sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, true);
        }

        private void PicUploadReturn_Click(object sender, EventArgs e)
        {
            var UploadITR = new BackgroundWorker();
          
            // When the checkbox is ticked, the upload form opens and the method returns before the
            // background worker is wired up or started.
            if (ChkuploadITR.Checked)
            {            
                // To Upload Return
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.Show();
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
                return;
            }

            // DoWork runs bwDitLogin_DoWork on a worker thread. The completed handler runs once
            // that work finishes.
            UploadITR.DoWork += bwDitLogin_DoWork;
            UploadITR.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
            UploadITR.RunWorkerAsync();
        }


        private string GetStatus_SubStatus()
        {
            string ParamsObj = default;

            return ParamsObj;
        }

        private void PicSave_Click(object sender, EventArgs e)
        {
            // The flag is set before the path check, so it stays set even when the method returns
            // early.
            blnSaveReturn = true;
            if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
            {
                Interaction.MsgBox("Please give Shared folder path In Application Settings." + "After that Click here To Save Data.", MsgBoxStyle.OkOnly);
                return;
            }
            string strFileName;
            if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
            {
                strFileName = TPITRMod1.DBPath + "\\ITR\\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            }
            else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
            {
                strFileName = TPITRMod1.DBPath + "\\ITR\\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
            }
            else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
            {
                strFileName = TPITRMod1.DBPath + "\\ITR\\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            }
            else
            {
                strFileName = TPITRMod1.DBPath + "\\ITR\\ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            }

            string filepath = TPITRMod1.DBPath + "\\ITR";
            // The ITR subfolder is created on first save so that GenerateJson can write into it.
            if (! Directory.Exists(filepath))
                Directory.CreateDirectory(filepath);
            // Any earlier file with the same name is deleted, so the new file is written from
            // scratch.
            if (File.Exists(strFileName))
                File.Delete(strFileName);

            bool blnXMLCreated = GenerateJson(strFileName); // Call Code to Generate ITR
            // A failed generation only shows an error; the database save and the status label
            // below still run.
            if (!blnXMLCreated)
                TPITRMod1.ShowErrorMessage("");
            if (TPITRMod1.blnSaveinDB) {
                var objSaveFileToDB = new clsSaveXMLtoDB();
                // The file is stored in the database under the key "ITR5" only when blnSaveinDB is
                // set.
                objSaveFileToDB.savefilestoDB("ITR5", strFileName);
            }
            lblFillFrom.Text = "Form Saved";
            lblFillFrom.ForeColor = Color.Red;
        }
    }
}
