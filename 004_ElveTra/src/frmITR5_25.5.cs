/*
 * Resets an ITR-5 return entry form and handles its save and upload buttons. ClearForm visits
 * every tab, clearing entered values in each spread grid from a grid-specific start row and column
 * while leaving formula cells alone, then clears the tab's other controls through
 * TPITRMod1.ClearControlText. After that loop it resets a few grids to one blank row and puts back
 * the "Details" button cells. PicSave_Click builds a file path from the shared folder, assessee
 * number, assessment year and a return-type suffix, replaces any existing file through
 * GenerateJson, and can also store the file in a database. PicUploadReturn_Click either opens the
 * upload form or calls TPITRMod1.DITLogin.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using Newtonsoft.Json;
using System.Drawing;
using System.Data.SqlClient;
using System.IO;
using FarPoint.Win.Spread;
using Newtonsoft.Json.Linq;
using ElveTra.My;
using System.Linq.Expressions;
using System.Drawing.Text;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.FileIO;

namespace ElveTra
{
    public partial class frmITR5_25
    {
        private void ClearForm()
        {
            grbITRDetails.Visible = false;
            FillITRDetails("");

            foreach (TabPage TabPg in TabControl1.TabPages)
            {
                foreach (var objctrl in TabPg.Controls)
                {
                    if (objctrl is FarPoint.Win.Spread.FpSpread)
                    {
                        // Both start at zero. If the switch leaves both at zero, the grid is
                        // shrunk to two empty rows instead of being cleared cell by cell.
                        short introw = 0;
                        short intcol = 0;

                        // The grid's name sets the first row and column to clear, so label columns
                        // to the left and header rows above are kept. For example, sprSTCG gets
                        // intcol 4, so columns 0 to 3 keep their text.
                        switch (((FarPoint.Win.Spread.FpSpread)objctrl).Name)
                        {
                            case "sprHouseProperty":
                            case "sprCurrYearSetoff":
                            case "sprSetoffBfLosses":
                            case "sprBfCfLosses":
                            case "sprSetOffCY":
                            case "sprOSAccruDtls":
                            case "sprSchAlMobable":
                            case "sprDeduction35":
                                intcol = 1;
                                break;
                            case "sprCGSetOffLOsses":
                            case "sprDEP":
                            case "sprDCG":
                                intcol = 2;
                                break;
                            case "sprSCHAMT":
                                intcol = 3;
                                break;
                            case "sprSTCG":
                            case "sprLTCG":
                            case "sprOI":
                                intcol = 4;
                                break;
                            case "sprSchBP":
                                intcol = 5;
                                break;
                            case "sprOtherGross":
                            case "sprSec160":
                                intcol = 1;
                                break;
                            // Column 5 of rows 0 and 1 lies above the start row 7 used below, so
                            // these two cells are blanked here or they would be kept.
                            case "sprSchAMTC":
                                ((FarPoint.Win.Spread.FpSpread)objctrl).ActiveSheet.Cells[0, 5].Text = "";
                                ((FarPoint.Win.Spread.FpSpread)objctrl).ActiveSheet.Cells[1, 5].Text = "";
                                introw = 7;
                                intcol = 1;
                                break;
                            case "sprLTCGLand":
                            case "sprSTCGLand":
                                introw = 2;
                                intcol = 4;
                                break;
                            case "sprBalanceSheet":
                            case "sprVDA":
                            case "sprPLAccount":
                            case "sprDPM":
                            case "sprDOA":
                            case "sprManuAc":
                            case "sprTrading":
                            case "sprBPSetOff":
                                // These grids are skipped entirely by this loop and keep their
                                // contents.
                                continue;
                        }

                        // Grids not named in the switch land here. Setting RowCount to 0 drops
                        // every row, and setting it to 2 leaves two fresh empty rows.
                        if (introw == 0 & intcol == 0)
                        {
                            ((FarPoint.Win.Spread.FpSpread)objctrl).ActiveSheet.RowCount = 0;
                            ((FarPoint.Win.Spread.FpSpread)objctrl).ActiveSheet.RowCount = 2;
                        }
                        else
                        {
                            // The loop uses the form-level i rather than a local. Its bounds stop
                            // at the last non-empty row and column, so cells beyond the used area
                            // are never visited.
                            for (i = introw; i <= ((FarPoint.Win.Spread.FpSpread)objctrl).ActiveSheet.NonEmptyRowCount - 1; i++)
                            {
                                for(short j = intcol; j <= ((FarPoint.Win.Spread.FpSpread)objctrl).ActiveSheet.NonEmptyColumnCount - 1; j++)
                                {
                                    // Check boxes are unchecked by setting their value to false.
                                    if(((FarPoint.Win.Spread.FpSpread)objctrl).ActiveSheet.Cells[i, j].CellType is FarPoint.Win.Spread.CellType.CheckBoxCellType)
                                    {
                                        ((FarPoint.Win.Spread.FpSpread)objctrl).ActiveSheet.Cells[i, j].Value = false;
                                    }
                                    // Only cells without a formula have their text blanked, so
                                    // computed cells keep their formulas.
                                    if (((FarPoint.Win.Spread.FpSpread)objctrl).ActiveSheet.Cells[i, j].Formula == "")
                                    {
                                        ((FarPoint.Win.Spread.FpSpread)objctrl).ActiveSheet.Cells[i, j].Text = "";
                                    }
                                }
                            }
                        }
                    }
                }
                // TabPg is boxed to object because ClearControlText takes a ref object. That call
                // handles the tab's non-grid controls after its grids are done.
                var ObjTab = (object)TabPg;
                TPITRMod1.ClearControlText(ref ObjTab);
            }

            // The first cell of the UD sheet is set back to the current assessment year.
            sprSchUD_Sheet1.Cells[0, 0].Text = TPITRMod1.strAY;
            // Each of these grids is emptied and then given a single blank row.
            sprCGDeduction54D_Sheet1.RowCount = 0;
            sprCGDeduction54G_Sheet1.RowCount = 0;
            sprCGDeduction54GA_Sheet1.RowCount = 0;

            sprCGDeduction54D_Sheet1.RowCount = 1;
            sprCGDeduction54G_Sheet1.RowCount = 1;
            sprCGDeduction54GA_Sheet1.RowCount = 1;
            sprVDA_Sheet1.RowCount = 0;
            sprVDA_Sheet1.RowCount = 1;

            // One ButtonCellType instance is shared by every cell assigned below.
            FarPoint.Win.Spread.CellType.ButtonCellType obju;
            obju = new FarPoint.Win.Spread.CellType.ButtonCellType();
            obju.Text = "Details";

            // Puts back a "Details" button with value "0" in row 12 of every column from 4 to the
            // last. Row 13 of the LTCG land sheet is handled the same way.
            for (i = 4; i <= sprSTCGLand_Sheet1.ColumnCount - 1; i++)
            {
                sprSTCGLand_Sheet1.Cells[12, i].CellType = obju;
                sprSTCGLand_Sheet1.Cells[12, i].Value = "0";
            }
            for (i = 4; i <= sprLTCGLand_Sheet1.ColumnCount - 1; i++)
            {
                sprLTCGLand_Sheet1.Cells[13, i].CellType = obju;
                sprLTCGLand_Sheet1.Cells[13, i].Value = "0";
            }
            // Three fixed cells in column 4, at rows 52, 55 and 64, get the same button and value.
            sprSTCG_Sheet1.Cells[52, 4].CellType = obju;
            sprSTCG_Sheet1.Cells[52, 4].Value = "0";
            sprSTCG_Sheet1.Cells[55, 4].CellType = obju;
            sprSTCG_Sheet1.Cells[55, 4].Value = "0";
            sprSTCG_Sheet1.Cells[64, 4].CellType = obju;
            sprSTCG_Sheet1.Cells[64, 4].Value = "0";
            //"-------------Deduct 9 sheet
            sprDeduct9_Sheet1.ClearRange(0, 0, sprDeduct9_Sheet1.NonEmptyRowCount, sprDeduct9_Sheet1.NonEmptyColumnCount, true);

            //"------ sheet 4
            sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, true);

            // Like the two calls above, this clears the used range starting at cell 0,0, with the
            // last argument set to true.
            sprHPInterest_Sheet1.ClearRange(0, 0, sprHPInterest_Sheet1.NonEmptyRowCount, sprHPInterest_Sheet1.NonEmptyColumnCount, true);
        }

        private void PicUploadReturn_Click(System.Object sender, System.EventArgs e)
        {
            System.ComponentModel.BackgroundWorker objBGW = new System.ComponentModel.BackgroundWorker();
            // When ChkuploadITR is checked, the upload form instance from MyProject.Forms is shown
            // and brought to the front; otherwise TPITRMod1.DITLogin is called.
            if (ChkuploadITR.Checked == true)
            {
                MyProject.Forms.frmOnlineUploadReturn.Show();
                MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
            {
                TPITRMod1.DITLogin();
            }
        }

        private string GetStatus_SubStatus()
        {
            string functionReturnValue = default;
            return functionReturnValue;
        }

        private void PicSave_Click(System.Object sender, System.EventArgs e)
        {
            // The flag is set before the path check, so it stays true even when the method returns
            // early.
            blnSaveReturn = true;

            // A binary StrComp result of 0 means DBPath equals the empty string. In that case a
            // message asks for the shared folder and nothing is written.
            if (Microsoft.VisualBasic.Strings.StrComp(TPITRMod1.DBPath, "", CompareMethod.Binary) == 0)
            {
                Interaction.MsgBox("Please give Shared folder path In Application Settings." + "After that Click here To Save Data.", MsgBoxStyle.OkOnly, null);
                return;
            }

            string strFilename;
            // The suffix depends on the return type. For example, assessee 12 with "Revised" gives
            // DBPath\ITR\ITR-5 12 followed by a space, strAY and "R". Rectification adds "I",
            // Defective adds "D", and any other type adds no suffix. No extension is appended.
            if (Microsoft.VisualBasic.Strings.StrComp(cboReturnType.Text, "Revised", CompareMethod.Binary) == 0)
                strFilename = TPITRMod1.DBPath + @"\ITR\" + "ITR-5 " + Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            else if (Microsoft.VisualBasic.Strings.StrComp(cboReturnType.Text, "Rectification", CompareMethod.Binary) == 0)
                strFilename = TPITRMod1.DBPath + @"\ITR\" + "ITR-5 " + Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
            else if (Microsoft.VisualBasic.Strings.StrComp(cboReturnType.Text, "Defective Return u/s139(9)", CompareMethod.Binary) == 0)
                strFilename = TPITRMod1.DBPath + @"\ITR\" + "ITR-5 " + Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            else
                strFilename = TPITRMod1.DBPath + @"\ITR\" + "ITR-5 " + Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;

            string Dirname = TPITRMod1.DBPath + @"\ITR";

            // The ITR folder is created if it is missing, so the target directory exists before
            // GenerateJson is called.
            if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(Dirname))
                Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(Dirname);
            // Any file already at the target path is deleted before the new one is generated.
            if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strFilename))
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFilename);

            // When GenerateJson returns false, ShowErrorMessage is called with an empty string,
            // and the steps below still run.
            if (!GenerateJson(strFilename))
                TPITRMod1.ShowErrorMessage("");

            // When blnSaveinDB is set, the same path is passed to savefilestoDB under the key
            // "ITR5".
            if (TPITRMod1.blnSaveinDB)
            {
                var objITR5 = new clsSaveXMLtoDB();
                objITR5.savefilestoDB("ITR5", strFilename);
            }

            // The label is set to "Form Saved" in red as the last step.
            lblFillFrom.Text = "Form Saved";
            lblFillFrom.ForeColor = Color.Red;
        }
    }
}
