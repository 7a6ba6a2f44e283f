using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FileSystem = Microsoft.VisualBasic.FileIO.FileSystem;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        private void ClearForm()
        {
            grbITRDetails.Visible = false;
            sprsal171_Sheet1.RowCount = 0;
            sprsal171_Sheet1.RowCount = 1;
            sprSal172_Sheet1.RowCount = 0;
            sprSal172_Sheet1.RowCount = 1;
            sprSal173_Sheet1.RowCount = 0;
            sprSal173_Sheet1.RowCount = 1;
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
            sprPRANNo_Sheet1.ClearRange(0, 0, sprPRANNo_Sheet1.NonEmptyRowCount, sprPRANNo_Sheet1.NonEmptyColumnCount, true);
            cboNonResJuri.Text = "";
            txtNonResTIN.Text = "";
            txtNonResPeriod.Text = "";
            txtNonResTIN2.Text = "";

            foreach (System.Windows.Forms.TabPage c in TabControl1.TabPages)
            {
                foreach (var ctl in c.Controls)
                {
                    if (ctl is FarPoint.Win.Spread.FpSpread)
                    {
                        var spr = (FarPoint.Win.Spread.FpSpread)ctl;
                        short startCol = 0;
                        short startRow = 0;
                        startRow = 0;

                        switch (((FarPoint.Win.Spread.FpSpread)ctl).Name)
                        {
                            case "sprHouseProperty":
                            case "sprCurrYearSetoff":
                            case "sprSchAlMobable":
                            case "sprOSAccruDtls":
                            case "sprDeduction35":
                            case "sprSetoffBfLosses":
                            case "sprBfCfLosses":
                            case "sprSetOffCY":
                                {
                                    startCol = 1;
                                    break;
                                }

                            case "sprCGSetOffLOsses":
                            case "sprSch80IA":
                            case "sprSch80IB":
                                {
                                    startCol = 2;
                                    break;
                                }

                            case "spr80ICIE":
                            case "sprSCHAMT":
                                {
                                    startCol = 3;
                                    break;
                                }

                            case "sprSTCG":
                            case "sprLTCG":
                            case "sprOI":
                                {
                                    startCol = 4;
                                    break;
                                }

                            case "sprSchAL":
                            case "sprSchBP":
                                {
                                    startCol = 5;
                                    break;
                                }

                            case "sprITR2Sch5A":
                                {
                                    spr.ActiveSheet.Cells[0, 2].Text = "";
                                    spr.ActiveSheet.Cells[1, 2].Text = "";
                                    startRow = 3;
                                    startCol = 2;
                                    break;
                                }

                            case "sprSchAMTC16":
                                {
                                    spr.ActiveSheet.Cells[0, 5].Text = "";
                                    spr.ActiveSheet.Cells[1, 5].Text = "";
                                    startRow = 7;
                                    startCol = 1;
                                    break;
                                }

                            case "sprLTCGLand":
                            case "sprSTCGLand":
                                {
                                    startRow = 2;
                                    startCol = 4;
                                    break;
                                }

                            case "sprHRACalculation":
                                {
                                    startCol = 1;
                                    break;
                                }

                            case "sprESOP":
                                {
                                    startCol = 1;
                                    break;
                                }

                            case "sprBalanceSheet":
                            case "sprPLAccount":
                            case "sprDPM":
                            case "sprDOA":
                            case "sprDCG":
                            case "sprDEP":
                            case "sprManuAc":
                            case "sprTrading":
                            case "sprBPSetOff":
                                continue;
                        }

                        if (startCol == 0 & startRow == 0)
                        {
                            spr.ActiveSheet.RowCount = 0;
                            spr.ActiveSheet.RowCount = 2;
                        }
                        else
                        {
                            for (int row = startRow, loopTo = spr.ActiveSheet.NonEmptyRowCount - 1; row <= loopTo; row++)
                            {
                                for (int col = startCol, loopTo1 = spr.ActiveSheet.NonEmptyColumnCount - 1; col <= loopTo1; col++)
                                {
                                    if (spr.ActiveSheet.Cells[row, col].CellType is FarPoint.Win.Spread.CellType.CheckBoxCellType)
                                        spr.ActiveSheet.Cells[row, col].Value = false;
                                    if (Operators.CompareString(spr.ActiveSheet.Cells[row, col].Formula, "", false) == 0)
                                        spr.ActiveSheet.Cells[row, col].Text = "";
                                }
                            }
                        }
                    }
                }
                object tp = c;
                TPITRMod1.ClearControlText(ref tp);
            }

            var ActButton1 = new FarPoint.Win.Spread.CellType.ButtonCellType();
            ActButton1.Text = "Details";
            sprSTCG_Sheet1.Cells[47, 4].CellType = ActButton1;
            sprSTCG_Sheet1.Cells[47, 4].Value = "0";
            for (i = 4; i <= sprSTCGLand_Sheet1.ColumnCount - 1; i++)
            {
                sprSTCGLand_Sheet1.Cells[11, i].CellType = ActButton1;
                sprSTCGLand_Sheet1.Cells[11, i].Value = "0";
            }

            for (i = 4; i <= sprLTCGLand_Sheet1.ColumnCount - 1; i++)
            {
                sprLTCGLand_Sheet1.Cells[14, i].CellType = ActButton1;
                sprLTCGLand_Sheet1.Cells[14, i].Value = "0";
            }

            sprSTCG_Sheet1.Cells[50, 4].CellType = ActButton1;
            sprSTCG_Sheet1.Cells[50, 4].Value = "0";
            sprSTCG_Sheet1.Cells[57, 4].CellType = ActButton1;
            sprSTCG_Sheet1.Cells[57, 4].Value = "0";
            pnlLTCG9.Visible = false;
            sprDeduct9_Sheet1.ClearRange(0, 0, sprDeduct9_Sheet1.NonEmptyRowCount, sprDeduct9_Sheet1.NonEmptyColumnCount, true);
            sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, true);
            sprLTCG_Sheet1.Cells[69, 4].CellType = ActButton1;
            sprLTCG_Sheet1.Cells[69, 4].Value = 0;
            FillITRDetails("");
            cboSch5A.SelectedIndex = 1;
            strAssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
            sprSchUD_Sheet1.Cells[0, 0].Text = TPITRMod1.strAY;
        }

        private void txtAuditorName_SelectedIndexChanged(object sender, EventArgs e)
        {
        }

        private void PicSave_Click(object sender, EventArgs e)
        {
            blnSaveReturn = true;
            if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
            {
                Interaction.MsgBox("Please give shared folder path in Application Settings." + "After that Click here to Save Data.", MsgBoxStyle.OkOnly);
                return;
            }

            if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
            {
                strFileName = TPITRMod1.DBPath + @"\ITR\" + "ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            }
            else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
            {
                strFileName = TPITRMod1.DBPath + @"\ITR\" + "ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
            }
            else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
            {
                strFileName = TPITRMod1.DBPath + @"\ITR\" + "ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            }
            else
            {
                strFileName = TPITRMod1.DBPath + @"\ITR\" + "ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            }

            string dirPath = TPITRMod1.DBPath + @"\ITR";
            if (!FileSystem.DirectoryExists(dirPath))
            {
                FileSystem.CreateDirectory(dirPath);
            }

            if (FileSystem.FileExists(strFileName))
            {
                FileSystem.DeleteFile(strFileName);
            }

            if (!GenerateJSon(strFileName))
            {
                TPITRMod1.ShowErrorMessage("");
            }

            SaveITRDetails("");

            if (TPITRMod1.blnSaveinDB)
            {
                var objDB = new clsSaveXMLtoDB();
                objDB.savefilestoDB("ITR3", strFileName);
            }

            lblFillFrom.Text = "Data Saved";
            lblFillFrom.ForeColor = System.Drawing.Color.Red;
        }

        private void PicValidateData_Click(object sender, EventArgs e)
        {
            CheckJsonFileForValidation(0);
        }
    }
}
