/*
 * Handles the ITR-3 entry form's reset, auditor lookup, save and validate actions. ClearForm
 * empties the grids and controls on every tab page, then restores the "Details" button cells and
 * column headings that the clearing blanks, and reloads the assessment year from TPITRMod1.strAY.
 * PicSave_Click builds strFileName from TPITRMod1.DBPath, the assessee number, strAY and the
 * return type. It then creates the ITR folder, deletes any old file, calls GenerateJSon,
 * SaveITRDetails and optionally clsSaveXMLtoDB, in that order.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.IO;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Resets the form to a blank return, grids first, then tab-page controls, then the fixed
        /// button cells and headings, and last the ITR details and assessment year.
        /// </summary>
        private void ClearForm()
        {
            grbITRDetails.Visible = false;
            // Setting RowCount to 0 and then 1 drops every existing row, leaving one fresh empty
            // row in each of these three grids.
            sprsal171_Sheet1.RowCount = 0;
            sprsal171_Sheet1.RowCount = 1;
            sprSal172_Sheet1.RowCount = 0;
            sprSal172_Sheet1.RowCount = 1;
            sprSal173_Sheet1.RowCount = 0;
            sprSal173_Sheet1.RowCount = 1;
            // Clears only the used block, from cell (0,0) to the last non-empty row and column, so
            // an empty grid gives a zero-sized range.
            sprInt80E_Sheet1.ClearRange(0, 0, sprInt80E_Sheet1.NonEmptyRowCount, sprInt80E_Sheet1.NonEmptyColumnCount, true);
            sprInt80EE_Sheet1.ClearRange(0, 0, sprInt80EE_Sheet1.NonEmptyRowCount, sprInt80EE_Sheet1.NonEmptyColumnCount, true);
            sprInt80EEA_Sheet1.ClearRange(0, 0, sprInt80EEA_Sheet1.NonEmptyRowCount, sprInt80EEA_Sheet1.NonEmptyColumnCount, true);
            sprInt80EEB_Sheet1.ClearRange(0, 0, sprInt80EEB_Sheet1.NonEmptyRowCount, sprInt80EEB_Sheet1.NonEmptyColumnCount, true);
            spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.NonEmptyRowCount, spr80CDetails_Sheet1.NonEmptyColumnCount, true);
            sprHPInterest_Sheet1.ClearRange(0, 0, sprHPInterest_Sheet1.NonEmptyRowCount, sprHPInterest_Sheet1.NonEmptyColumnCount, true);
            spr80DHealthIns1a_Sheet1.ClearRange(0, 0, spr80DHealthIns1a_Sheet1.NonEmptyRowCount, spr80DHealthIns1a_Sheet1.NonEmptyColumnCount, true);
            spr80DHealthIns1b_Sheet1.ClearRange(0, 0, spr80DHealthIns1b_Sheet1.NonEmptyRowCount, spr80DHealthIns1b_Sheet1.NonEmptyColumnCount, true);
            spr80DHealthIns2a_Sheet1.ClearRange(0, 0, spr80DHealthIns2a_Sheet1.NonEmptyRowCount, spr80DHealthIns2a_Sheet1.NonEmptyColumnCount, true);
            spr80DHealthIns2b_Sheet1.ClearRange(0, 0, spr80DHealthIns2b_Sheet1.NonEmptyRowCount, spr80DHealthIns2b_Sheet1.NonEmptyColumnCount, true);
            sprVDA_Sheet1.ClearRange(0, 0, sprVDA_Sheet1.NonEmptyRowCount, sprVDA_Sheet1.NonEmptyColumnCount, true);
            cboNonResJuri.Text = "";
            txtNonResTIN.Text = "";
            txtNonResPeriod.Text = "";
            txtNonResTIN2.Text = "";
            // Only direct children of each tab page are checked, so a grid placed inside a panel
            // or group box on the page is not reset by this loop.
            foreach (System.Windows.Forms.TabPage c2 in TabControl1.TabPages)
            {
                foreach (var ctrLoop in c2.Controls)
                {
                    if (ctrLoop is FarPoint.Win.Spread.FpSpread)
                    {
                        var c3 = (FarPoint.Win.Spread.FpSpread)ctrLoop;
                        // init is the first column to clear and init1 the first row. When both
                        // stay 0, the grid is cut back to two blank rows instead of being cleared
                        // cell by cell.
                        short init = default, init1 = default;
                        init = 0;
                        init1 = 0;
                        switch (((FarPoint.Win.Spread.FpSpread)ctrLoop).Name ?? "")
                        {
                            // For these grids column 0 is kept and clearing starts at column 1,
                            // from row 0.
                            case "sprHouseProperty":
                            case "sprCurrYearSetoff":
                            case "sprSetoffBfLosses":
                            case "sprBfCfLosses":
                            case "sprSetOffCY":
                            case "sprOSAccruDtls":
                            case "sprSchAlMobable":
                            case "sprDeduction35":
                                {
                                    init = 1;
                                    break;
                                }

                            case "sprCGSetOffLOsses":
                            case "sprSch80IA":
                            case "sprSch80IB":
                                {
                                    init = 2;
                                    break;
                                }

                            case "spr80ICIE":
                            case "sprSCHAMT":
                                {
                                    init = 3;
                                    break;
                                }

                            case "sprSTCG":
                            case "sprLTCG":
                            case "sprOI":
                                {
                                    init = 4;
                                    break;
                                }

                            case "sprSchAL":
                            case "sprSchBP":
                                {
                                    init = 5;
                                    break;
                                }

                            // Besides the cells cleared from row 3 and column 2 onward, column 2
                            // of rows 0 and 1 is blanked directly, because the row loop starts
                            // below them.
                            case "sprITR2Sch5A":
                                {
                                    c3.ActiveSheet.Cells[0, 2].Text = "";
                                    c3.ActiveSheet.Cells[1, 2].Text = "";
                                    init1 = 3;
                                    init = 2;
                                    break;
                                }

                            // Clears from row 7 and column 1, and also blanks column 5 of rows 0
                            // and 1, which the loop skips.
                            case "sprSchAMTC16":
                                {
                                    c3.ActiveSheet.Cells[0, 5].Text = "";
                                    c3.ActiveSheet.Cells[1, 5].Text = "";
                                    init1 = 7;
                                    init = 1;
                                    break;
                                }

                            case "sprLTCGLand":
                            case "sprSTCGLand":
                                {
                                    init1 = 2;
                                    init = 4;
                                    break;
                                }

                            case "sprHRACalculation":
                                {
                                    init = 1;
                                    break;
                                }

                            case "sprESOP":
                                {
                                    init = 1;
                                    break;
                                }

                            // continue moves to the next control, so these grids keep all their
                            // contents through a reset.
                            case "sprBalanceSheet":
                            case "sprPLAccount":
                            case "sprDPM":
                            case "sprDOA":
                            case "sprDCG":
                            case "sprDEP":
                            case "sprManuAc":
                            case "sprTrading":
                            case "sprBPSetOff":
                                {
                                    continue;
                                }
                        }

                        // Any grid whose name is not listed above reaches this branch with both
                        // starts at 0.
                        if (init1 == 0 & init == 0)
                        {
                            c3.ActiveSheet.RowCount = 0;
                            c3.ActiveSheet.RowCount = 2;
                        }
                        else
                        {
                            // The bounds come from the non-empty region. If that region has fewer
                            // rows than init1, for example 2 rows with init1 = 7, the loop does
                            // not run.
                            int loopTo = checked(c3.ActiveSheet.NonEmptyRowCount - 1);
                            for (int row = init1; row <= loopTo; row++)
                            {
                                int loopTo3 = checked(c3.ActiveSheet.NonEmptyColumnCount - 1);
                                for (int j = init; j <= loopTo3; j++)
                                {
                                    // Check boxes are set to unchecked, then any cell without a
                                    // formula has its text blanked. Formula cells are left alone
                                    // so their computed values still work.
                                    if (c3.ActiveSheet.Cells[row, j].CellType is FarPoint.Win.Spread.CellType.CheckBoxCellType)
                                    {
                                        c3.ActiveSheet.Cells[row, j].Value = false;
                                    }

                                    if (Operators.CompareString(c3.ActiveSheet.Cells[row, j].Formula, "", false) == 0)
                                    {
                                        c3.ActiveSheet.Cells[row, j].Text = "";
                                    }
                                }
                            }
                        }
                    }
                }

                // ClearControlText takes an object by ref, so the tab page is passed through an
                // object local.
                object tabPage = c2;
                TPITRMod1.ClearControlText(ref tabPage);
            }

            // One ButtonCellType instance is assigned to every button cell below, so they all
            // share its "Details" text.
            FarPoint.Win.Spread.CellType.ButtonCellType ButtonCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
            ButtonCell.Text = "Details";
            // The clearing loop above blanks sprSTCG from column 4, so this button cell is put
            // back with value "0".
            sprSTCG_Sheet1.Cells[49, 4].CellType = ButtonCell;
            sprSTCG_Sheet1.Cells[49, 4].Value = "0";
            int loopTo1 = checked(sprSTCGLand_Sheet1.ColumnCount - 1);
            // Uses the field i as the loop counter and puts a button in row 11 from column 4 to
            // the last column.
            for (i = 4; i <= loopTo1; i++)
            {
                sprSTCGLand_Sheet1.Cells[11, i].CellType = ButtonCell;
                sprSTCGLand_Sheet1.Cells[11, i].Value = "0";
            }

            int loopTo2 = checked(sprLTCGLand_Sheet1.ColumnCount - 1);
            // Same as above for sprLTCGLand, row 14, from column 4 to the last column.
            for (i = 4; i <= loopTo2; i++)
            {
                sprLTCGLand_Sheet1.Cells[14, i].CellType = ButtonCell;
                sprLTCGLand_Sheet1.Cells[14, i].Value = "0";
            }

            sprSTCG_Sheet1.Cells[52, 4].CellType = ButtonCell;
            sprSTCG_Sheet1.Cells[52, 4].Value = "0";
            sprSTCG_Sheet1.Cells[60, 4].CellType = ButtonCell;
            sprSTCG_Sheet1.Cells[60, 4].Value = "0";
            pnlLTCG9.Visible = false;
            sprDeduct9_Sheet1.ClearRange(0, 0, sprDeduct9_Sheet1.NonEmptyRowCount, sprDeduct9_Sheet1.NonEmptyColumnCount, true);
            sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, true);
            sprLTCG_Sheet1.Cells[105, 4].CellType = ButtonCell;
            sprLTCG_Sheet1.Cells[105, 4].Value = 0;
            // The loop cleared sprSTCG and sprLTCG from column 4 on, which removes these heading
            // texts, so they are written back in columns 4 and 5.
            sprSTCG_Sheet1.Cells[0, 4].Text = "where transfer is before 23rd July 2024";
            sprSTCG_Sheet1.Cells[0, 5].Text = "where transfer is on or after 23rd July 2024";
            sprLTCG_Sheet1.Cells[0, 4].Text = "where transfer is before 23rd July 2024";
            sprLTCG_Sheet1.Cells[16, 4].Text = "where transfer is before 23rd July 2024";
            sprLTCG_Sheet1.Cells[37, 4].Text = "where transfer is before 23rd July 2024";
            sprLTCG_Sheet1.Cells[83, 4].Text = "where transfer is before 23rd July 2024";
            sprLTCG_Sheet1.Cells[136, 4].Text = "where transfer is before 23rd July 2024";
            sprLTCG_Sheet1.Cells[0, 5].Text = "where transfer is on or after 23rd July 2024";
            sprLTCG_Sheet1.Cells[16, 5].Text = "where transfer is on or after 23rd July 2024";
            sprLTCG_Sheet1.Cells[37, 5].Text = "where transfer is on or after 23rd July 2024";
            sprLTCG_Sheet1.Cells[83, 5].Text = "where transfer is on or after 23rd July 2024";
            sprLTCG_Sheet1.Cells[136, 5].Text = "where transfer is on or after 23rd July 2024";
            FillITRDetails("");
            cboSch5A.SelectedIndex = 1;
            // Keeps the first four characters of TPITRMod1.strAY as strAssessmentYear. The full
            // strAY string goes to the first cell of sprSchUD.
            strAssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
            sprSchUD_Sheet1.Cells[0, 0].Text = TPITRMod1.strAY;
        }

        /// <summary>
        /// Looks up the chosen auditor in the master table by Col17 and copies Col11, Col4 and Col5
        /// into the membership number, PAN and firm fields. If no row matches, those fields keep
        /// their earlier values.
        /// </summary>
        private void txtAuditorName_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Single quotes in the name are doubled so they stay inside the SQL string literal.
            TPITRMod1.strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" + txtAuditorName.Text.Replace("'", "''") + "'";
            System.Data.DataTable tmpDataTable;
            tmpDataTable = Connect.GetTable(TPITRMod1.strsql);
            if (tmpDataTable.Rows.Count > 0)
            {
                // IIf evaluates both branches, then picks "" when the column holds DBNull and
                // otherwise the stored value.
                txtAuditorMembershipNo.Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(tmpDataTable.Rows[0]["Col11"]), "", tmpDataTable.Rows[0]["Col11"]));
                mskAudFrmPAN.Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(tmpDataTable.Rows[0]["Col4"]), "", tmpDataTable.Rows[0]["Col4"]));
                txtAuditorNameProprietorshipFirm.Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(tmpDataTable.Rows[0]["Col5"]), "", tmpDataTable.Rows[0]["Col5"]));
            }
        }

        /// <summary>
        /// Saves the return: builds the file path, writes the JSON, saves the details, and stores
        /// the file in the database when that option is on.
        /// </summary>
        private void PicSave_Click(object sender, EventArgs e)
        {
            Cursor = System.Windows.Forms.Cursors.WaitCursor;
            blnSaveReturn = true;
            // With no shared folder path set, the method stops here, before any file or folder is
            // touched. blnSaveReturn has already been set to true at this point.
            if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
            {
                Cursor = System.Windows.Forms.Cursors.Default;
                Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly);
                return;
            }

            // The return type adds a suffix: Revised adds R, Rectification adds I, Defective adds
            // D, and any other type adds none. For example, DBPath X, assessee 12 and strAY Y give
            // "X\ITR\ITR-3 12 YR" for a revised return.
            if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
            {
                strFileName =  TPITRMod1.DBPath + "\\ITR\\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            }
            else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
            {
                strFileName = TPITRMod1.DBPath + "\\ITR\\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
            }
            else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
            {
                strFileName = TPITRMod1.DBPath + "\\ITR\\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            }
            else
            {
                strFileName = TPITRMod1.DBPath + "\\ITR\\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            }

            string DirPath;
            // The ITR folder is created when it is missing so the delete and write below have a
            // folder to use.
            DirPath = TPITRMod1.DBPath + "\\ITR";
            if (!Directory.Exists(DirPath))
            {
                Directory.CreateDirectory(DirPath);
            }

            // Any earlier file with the same name is removed first, so GenerateJSon writes a new
            // file.
            if (System.IO.File.Exists(strFileName))
            {
                System.IO.File.Delete(strFileName);
            }

            // When GenerateJSon returns false, an error message is shown, but the save still goes
            // on to SaveITRDetails and the database step.
            if (!GenerateJSon(strFileName))
            {
                TPITRMod1.ShowErrorMessage("");
            }

            SaveITRDetails("");
            // When blnSaveinDB is set, the file at strFileName is also stored in the database
            // under "ITR3".
            if (TPITRMod1.blnSaveinDB)
            {
                var _clsSaveXMLtoDB = new clsSaveXMLtoDB();
                _clsSaveXMLtoDB.savefilestoDB("ITR3", strFileName);
            }

            Cursor = System.Windows.Forms.Cursors.Default;
            // The red "Data Saved" label is the only completion notice, and it is set even when
            // the JSON step reported an error.
            lblFillFrom.Text = "Data Saved";
            lblFillFrom.ForeColor = System.Drawing.Color.Red;
        }

        private void PicValidateData_Click(object sender, EventArgs e)
        {
            // Validation is handed entirely to CheckJsonFileForValidation, called with 0.
            CheckJsonFileForValidation(0);
        }
    }
}
