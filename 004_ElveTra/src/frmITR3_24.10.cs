/*
 * Clears and saves the ITR-3 entry form, fills auditor details from a lookup, and starts
 * validation. ClearForm resets every grid on the tab pages, using each grid's name to decide which
 * leading rows and columns to keep, then puts back the Details buttons on the capital-gains sheets
 * and reloads the default values. PicSave_Click builds a file path from the shared path, assessee
 * number, assessment year and return type. It writes the JSON file to that path, then saves the
 * details and, when enabled, copies the file into the database. These handlers share state through
 * the TPITRMod1 module fields, such as DBPath, strAY and strsql.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Linq;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using System.Runtime.CompilerServices;
using BriteRex;
using System.Data.SqlClient;
using ElvaTec;
using TimeSpan = System.TimeSpan;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Resets the whole form so a new return can be entered, and finishes by reloading the
        /// default values through FillITRDetails("").
        /// </summary>
        private void ClearForm()
        {
            grbITRDetails.Visible = false;
            // Setting RowCount to 0 and then back drops every entered row, leaving one blank row
            // for each salary grid and five for the VDA grid.
            sprsal171_Sheet1.RowCount = 0;
            sprsal171_Sheet1.RowCount = 1;
            sprSal172_Sheet1.RowCount = 0;
            sprSal172_Sheet1.RowCount = 1;
            sprSal173_Sheet1.RowCount = 0;
            sprSal173_Sheet1.RowCount = 1;

            sprVDA_Sheet1.RowCount = 0;
            sprVDA_Sheet1.RowCount = 5;

            cboNonResJuri.Text = "";
            txtNonResTIN.Text = "";
            txtNonResPeriod.Text = "";
            txtNonResTIN2.Text = "";
            int c, d;
            object a;
            // Only controls placed directly on a tab page are checked, so a grid nested inside a
            // panel or group box on the page is not reached by this loop.
            foreach (TabPage b in TabControl1.TabPages)
            {
                foreach (Control a1 in b.Controls)
                {
                    if (a1 is FarPoint.Win.Spread.FpSpread)
                    {
                        {
                            var withBlock = (FarPoint.Win.Spread.FpSpread)a1;
                            c = 0;
                            d = 0;
                            var withBlock1 = ((FarPoint.Win.Spread.FpSpread)a1).Name;
                            d = 0;
                            // c is the first column to clear and d the first row, so the label
                            // columns and header rows to their left and above are kept.
                            if ((withBlock1 ?? "") == "sprHouseProperty" || (withBlock1 ?? "") == "sprCurrYearSetoff" || (withBlock1 ?? "") == "sprSetoffBfLosses" || (withBlock1 ?? "") == "sprBfCfLosses" || (withBlock1 ?? "") == "sprSetOffCY" || (withBlock1 ?? "") == "sprOSAccruDtls" || (withBlock1 ?? "") == "sprSchAlMobable" || (withBlock1 ?? "") == "sprDeduction35")
                            {
                                c = 1;
                            }
                            else if ((withBlock1 ?? "") == "sprCGSetOffLOsses" || (withBlock1 ?? "") == "sprSch80IA" || (withBlock1 ?? "") == "sprSch80IB")
                            {
                                c = 2;
                            }
                            else if ((withBlock1 ?? "") == "spr80ICIE" || (withBlock1 ?? "") == "sprSCHAMT")
                            {
                                c = 3;
                            }
                            else if ((withBlock1 ?? "") == "sprSTCG" || (withBlock1 ?? "") == "sprLTCG" || (withBlock1 ?? "") == "sprOI")
                            {
                                c = 4;
                            }
                            else if ((withBlock1 ?? "") == "sprSchAL" || (withBlock1 ?? "") == "sprSchBP")
                            {
                                c = 5;
                            }
                            else if ((withBlock1 ?? "") == "sprITR2Sch5A")
                            {
                                // The first two rows are cleared here only in column 2, because
                                // the general loop below starts at row 3 for this grid.
                                withBlock.ActiveSheet.Cells[0, 2].Text = "";
                                withBlock.ActiveSheet.Cells[1, 2].Text = "";
                                d = 3;
                                c = 2;
                            }
                            else if ((withBlock1 ?? "") == "sprSchAMTC16")
                            {
                                withBlock.ActiveSheet.Cells[0, 5].Text = "";
                                withBlock.ActiveSheet.Cells[1, 5].Text = "";
                                d = 7;
                                c = 1;
                            }
                            else if ((withBlock1 ?? "") == "sprLTCGLand" || (withBlock1 ?? "") == "sprSTCGLand")
                            {
                                d = 2;
                                c = 4;
                            }
                            else if ((withBlock1 ?? "") == "sprBalanceSheet" || (withBlock1 ?? "") == "sprPLAccount" || (withBlock1 ?? "") == "sprDPM" || (withBlock1 ?? "") == "sprDOA" || (withBlock1 ?? "") == "sprDCG" || (withBlock1 ?? "") == "sprDEP" || (withBlock1 ?? "") == "sprManuAc" || (withBlock1 ?? "") == "sprTrading" || (withBlock1 ?? "") == "sprBPSetOff")
                            {
                                // These grids are skipped entirely and keep their contents, though
                                // ClearControlText still runs for their tab page afterwards.
                                continue;
                            }

                            // A grid not named in any branch has no kept labels, so it is emptied
                            // and rebuilt with two blank rows.
                            if (d == 0 & c == 0)
                            {
                                withBlock.ActiveSheet.RowCount = 0;
                                withBlock.ActiveSheet.RowCount = 2;
                            }
                            else
                            {
                                // Only the used area, as measured by NonEmptyRowCount and
                                // NonEmptyColumnCount, is walked, so cells beyond the last filled
                                // row or column are not touched.
                                var loopTo = (short)checked(withBlock.ActiveSheet.NonEmptyRowCount - 1);
                                for (short f = (short)d; f <= loopTo; f++)
                                {
                                    var loopTo1 = (short)checked(withBlock.ActiveSheet.NonEmptyColumnCount - 1);
                                    for (short e = (short)c; e <= loopTo1; e++)
                                    {
                                        // Checkbox cells are set to false rather than given empty
                                        // text, so they go back to an unchecked state.
                                        if (withBlock.ActiveSheet.Cells[f, e].CellType is CheckBoxCellType)
                                        {
                                            withBlock.ActiveSheet.Cells[f, e].Value = false;
                                        }

                                        // Cells that hold a formula keep it and are not cleared,
                                        // so calculated totals recompute from the now-empty
                                        // inputs.
                                        if ((withBlock.ActiveSheet.Cells[f, e].Formula ?? "") == "")
                                        {
                                            withBlock.ActiveSheet.Cells[f, e].Text = "";
                                        }
                                    }
                                }
                            }
                        }
                    }
                }

                // ClearControlText takes an object by ref, so the tab page is first stored in the
                // object variable a.
                a = b;
                TPITRMod1.ClearControlText(ref a);
            }

            // The clearing above can wipe the button cells on the capital-gains sheets, so one
            // shared Details button type is assigned back to each of them, with a starting value
            // of "0".
            ButtonCellType STCGDtlButton = new ButtonCellType();
            STCGDtlButton.Text = "Details";
            sprSTCG_Sheet1.Cells[47, 4].CellType = STCGDtlButton;
            sprSTCG_Sheet1.Cells[47, 4].Value = "0";
            {
                var withBlock2 = sprSTCGLand_Sheet1;
                var loopTo2 = (short)checked(withBlock2.ColumnCount - 1);
                // A Details button goes on every column from 4 to the last column of row 11 of the
                // land sheet.
                for (i = 4; i <= loopTo2; i++)
                {
                    withBlock2.Cells[11, i].CellType = STCGDtlButton;
                    withBlock2.Cells[11, i].Value = "0";
                }
            }

            {
                var withBlock3 = sprLTCGLand_Sheet1;
                var loopTo3 = (short)checked(withBlock3.ColumnCount - 1);
                for (i = 4; i <= loopTo3; i++)
                {
                    withBlock3.Cells[12, i].CellType = STCGDtlButton;
                    withBlock3.Cells[12, i].Value = "0";
                }
            }

            sprSTCG_Sheet1.Cells[50, 4].CellType = STCGDtlButton;
            sprSTCG_Sheet1.Cells[50, 4].Value = "0";
            sprSTCG_Sheet1.Cells[57, 4].CellType = STCGDtlButton;
            sprSTCG_Sheet1.Cells[57, 4].Value = "0";
            pnlLTCG9.Visible = false;
            {
                var withBlock4 = sprDeduct9_Sheet1;
                // ClearRange with its last argument true clears only the data over the used range,
                // leaving the cell types and formatting in place.
                withBlock4.ClearRange(0, 0, withBlock4.NonEmptyRowCount, withBlock4.NonEmptyColumnCount, true);
            }

            {
                var withBlock5 = sprSTCG4_Sheet1;
                withBlock5.ClearRange(0, 0, withBlock5.NonEmptyRowCount, withBlock5.NonEmptyColumnCount, true);
            }

            // This cell gets the number 0, while the other button cells get the string "0".
            sprLTCG_Sheet1.Cells[105, 4].CellType = STCGDtlButton;
            sprLTCG_Sheet1.Cells[105, 4].Value = 0;
            FillITRDetails("");
            cboSch5A.SelectedIndex = 1;
            // Strings.Mid is 1-based, so this takes the first four characters of strAY as the
            // assessment year.
            strAssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
            sprSchUD_Sheet1.Cells[0, 0].Text = TPITRMod1.strAY;
        }

        private void txtAuditorName_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The entered name is escaped with MySqlHelper.EscapeString before it is put into the
            // quoted SQL literal; the query is kept in the shared strsql field.
            TPITRMod1.strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" + MySqlHelper.EscapeString(txtAuditorName.Text ?? "") + "'";
            var dtmaster = Connect.GetTable(TPITRMod1.strsql);
            // Only the first matching auditor row is used, and when nothing matches, the three
            // fields keep their previous text.
            if (dtmaster.Rows.Count > 0)
            {
                // Database nulls become empty strings, so the text boxes are never given DBNull.
                txtAuditorMembershipNo.Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtmaster.Rows[0]["Col11"])), "", RuntimeHelpers.GetObjectValue(dtmaster.Rows[0]["Col11"])));
                mskAudFrmPAN.Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtmaster.Rows[0]["Col4"])), "", RuntimeHelpers.GetObjectValue(dtmaster.Rows[0]["Col4"])));
                txtAuditorNameProprietorshipFirm.Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtmaster.Rows[0]["Col5"])), "", RuntimeHelpers.GetObjectValue(dtmaster.Rows[0]["Col5"])));
            }
        }

        private void PicSave_Click(object sender, EventArgs e)
        {
            // The flag is set before the path check, so it stays true even when the save stops
            // early.
            blnSaveReturn = true;
            if ((TPITRMod1.DBPath ?? "") == "")
            {
                Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly);
                return;
            }
            else if ((cboReturnType.Text ?? "") == "Revised")
            {
                this.strFileName = TPITRMod1.DBPath + "\\ITR\\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            }
            else if ((cboReturnType.Text ?? "") == "Rectification")
            {
                this.strFileName = TPITRMod1.DBPath + "\\ITR\\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
            }
            else if ((cboReturnType.Text ?? "") == "Defective Return u/s139(9)")
            {
                this.strFileName = TPITRMod1.DBPath + "\\ITR\\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            }
            else
            {
                this.strFileName = TPITRMod1.DBPath + "\\ITR\\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            }
            string strFolder = TPITRMod1.DBPath + "\\ITR";
            if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(strFolder))
                Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(strFolder);
            // Any earlier file at this path is deleted first, so GenerateJSon writes a fresh file.
            if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(this.strFileName))
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(this.strFileName);
            // When GenerateJSon returns false, an error is shown, but the details save, the
            // optional database copy and the "Data Saved" label below still run.
            if (!GenerateJSon(this.strFileName))
            {
                TPITRMod1.ShowErrorMessage("Error Saving Data");
            }

            SaveITRDetails("");
            if (TPITRMod1.blnSaveinDB)
            {
                clsSaveXMLtoDB objsaveitrtodb = new clsSaveXMLtoDB();
                // The file just written is passed by path, so this copy must run after
                // GenerateJSon has created it.
                objsaveitrtodb.savefilestoDB("ITR3", this.strFileName);
            }
            lblFillFrom.Text = "Data Saved";
            lblFillFrom.ForeColor = Color.Red;
        }

        private void PicValidateData_Click(object sender, EventArgs e)
        {
            // Validation is handed to CheckJsonFileForValidation with the argument 0.
            CheckJsonFileForValidation(0);
        }
    }
}
