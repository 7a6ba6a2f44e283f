/*
 * Works on an ITR-6 return form and shares state through the static TPITRMod1 fields: the assessee
 * number, the assessment year, the database path and the SQL text. FillITRDueDate sets the
 * due-date combo from the InterestDetails table, and Sec115BBA_115BABapp reports whether either
 * section combo holds 115BAA or 115BAB. When the return type changes, the form loads a saved JSON
 * file for that type if one exists; otherwise it offers to clear the form and refill it from
 * computation. ClearForm refills the details and then blanks the spreads and controls on every
 * tab, skipping the spreads it must keep. The tab headers are owner-drawn.
 */
using System;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using System.Drawing.Printing;
using System.Drawing;



namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Reads the InterestDetails rows for the current assessee and assessment year, and uses
        /// only the first row. If no row matches, the combo is left as it was.
        /// </summary>
        private void FillITRDueDate()
        {
            // Single quotes in the assessment year are doubled so the SQL literal stays balanced.
            // The query text is also left in the shared TPITRMod1.strsql field.
            TPITRMod1.strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' ;";
            DataTable dtTaxDetails = Connect.GetTable(TPITRMod1.strsql);

            if (dtTaxDetails.Rows.Count >= 1)
            {
                // The stored DueDate is parsed through its string form and compared with a fixed
                // date literal. On a match the combo gets a different fixed text; otherwise the
                // stored value is shown as it is.
                if (DateTime.Compare(Convert.ToDateTime(dtTaxDetails.Rows[0]["DueDate"].ToString()), Convert.ToDateTime("15/11/2024")) == 0)
                {
                    cboITRDueDate.Text = "31/10/2024";
                }
                else
                {
                    cboITRDueDate.Text = dtTaxDetails.Rows[0]["DueDate"].ToString();
                }
            }
        }

        /// <summary>
        /// Returns true when cbo115BA or cboSectionCurrAY holds exactly "115BAA" or "115BAB", and
        /// false for any other text, including empty. For example, an empty cbo115BA with "115BAB"
        /// in cboSectionCurrAY gives true. The third argument of CompareString is false, so the
        /// comparison is binary and case-sensitive. The non-short-circuit | evaluates all four
        /// tests, which is harmless because none has side effects.
        /// </summary>
        private bool Sec115BBA_115BABapp()
        {
            bool functionReturnValue = false;
            if (Operators.CompareString(cbo115BA.Text, "115BAA", false) == 0 | Operators.CompareString(cbo115BA.Text, "115BAB", false) == 0 | Operators.CompareString(cboSectionCurrAY.Text, "115BAB", false) == 0 | Operators.CompareString(cboSectionCurrAY.Text, "115BAA", false) == 0)
            {
                functionReturnValue = true;
            }
            else { functionReturnValue = false; }
            return functionReturnValue;
        }

        /// <summary>
        /// Draws each tab caption itself. The selected tab gets a bold navy caption centred
        /// vertically by a StringFormat inside its bounds, and every other tab gets a black caption
        /// in the form font.
        /// </summary>
        private void TabControl1_DrawItem(object sender, System.Windows.Forms.DrawItemEventArgs e)
        {
            Graphics g;
            string s;
            Single stringTop;
            Single stringLeft;
            global::System.Windows.Forms.TabControl tc = (global::System.Windows.Forms.TabControl)sender;
            g = e.Graphics;
            s = tc.TabPages[e.Index].Text;

            SizeF sizef = g.MeasureString(s, tc.Font);

            stringLeft = e.Bounds.Left + 6;
            // Centres unselected captions by hand: with bounds top 2, height 20 and text height 14
            // the top is 2 + (20 - 14) / 2 = 5, and the left is always 6 pixels inside the bounds.
            stringTop = (int)Math.Round(e.Bounds.Top + (e.Bounds.Height - sizef.Height) / 2);

            if (tc.SelectedIndex == e.Index)
            {
                StringFormat stringFormat = new StringFormat();
                stringFormat.Alignment = StringAlignment.Near;
                stringFormat.LineAlignment = StringAlignment.Center;
                Font newFont = new Font(TabControl1.Font, FontStyle.Bold);

                // Reads the text and font from TabControl1 rather than from sender, so the result
                // matches the measured caption only when the event comes from TabControl1.
                e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, newFont, Brushes.Navy, e.Bounds, new StringFormat(stringFormat));
            }
            else
            {
                g.DrawString(s, this.Font, Brushes.Black, stringLeft, stringTop);
            }
        }

        /// <summary>
        /// Rebuilds the four saved-file paths, then branches on the return type. Nothing is loaded
        /// while blnLoadFormITR is set, so combo changes made during form loading trigger no import
        /// or prompt.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining | global::System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)]
        private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The paths differ only in suffix: none for original, R for revised, T for
            // rectification, and C for defective. For example, DBPath "D:\Data", assessee 12 and
            // year text "AY1" give "D:\Data\ITR\ITR-6 12 AY1R" for the revised file.
            streReturnFile = TPITRMod1.DBPath + @"\ITR\ITR-6 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY + "";
            streReturnFileRevised = TPITRMod1.DBPath + @"\ITR\ITR-6 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY + "R";
            streReturnFileIntimation = TPITRMod1.DBPath + @"\ITR\ITR-6 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY + "T";
            streReturnFileDefective = TPITRMod1.DBPath + @"\ITR\ITR-6 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY + "C";

            if (!blnLoadFormITR)
            {
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    // FileSystem.Dir returns an empty string when no normal file matches, so a
                    // non-empty result means a saved file exists. FillITRDetails runs first so
                    // that the imported JSON lands on freshly filled details.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
                    {
                        FillITRDetails();
                        ImportFromJson(streReturnFileRevised);
                        lblFillFrom.Text = "Filled from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", Constants.vbYesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Filled from Original Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }
                    // The return code, receipt number and return date are set after all three
                    // branches, so they overwrite whatever the import or the computation fill
                    // wrote. The receipt number and date come from the strAckNo and strAckDate
                    // fields.
                    cboReturnCode.Text = "17-Revised Return-139(5)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }


                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    // The rectification notice is shown before any file check, every time this
                    // type is chosen. This branch sets no return code, and it colours the
                    // saved-data label blue rather than red.
                    TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
                    txtAssesseeName.Focus();
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
                    {
                        FillITRDetails();
                        ImportFromJson(streReturnFileIntimation);
                        lblFillFrom.Text = "Filled from Saved Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", Constants.vbYesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Filled from Original Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }

                else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal), "", false) != 0)
                    {
                        FillITRDetails();
                        ImportFromJson(streReturnFileDefective);
                        lblFillFrom.Text = "Filled from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }

                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", Constants.vbYesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Filled from Original Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }
                    // As with the revised branch, this code is written last and overrides imported
                    // values.
                    cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }

                else
                {
                    // For an original return the saved file is imported without calling
                    // FillITRDetails first and without any prompt. When no file exists, the label
                    // changes but nothing is refilled.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFile, FileAttribute.Normal), "", false) != 0)
                    {
                        ImportFromJson(streReturnFile);
                        lblFillFrom.Text = "Filled from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else
                    {
                        lblFillFrom.Text = "Filled from Computation";
                        lblFillFrom.ForeColor = Color.Blue;
                    }
                }
            }
        }

        /// <summary>
        /// Calls FillITRDetails first and then blanks the spreads placed directly on each tab page.
        /// For each named spread, intClear is the first column cleared and intClearStart is the
        /// first row, so leading label columns and header rows survive.
        /// </summary>
        private void ClearForm()
        {
            FillITRDetails();

            foreach (global::System.Windows.Forms.TabPage tabPage in TabControl1.TabPages)
            {
                foreach (object c in tabPage.Controls)
                {
                    if ((c is FpSpread))
                    {
                        FpSpread FarPointSpread = (FpSpread)c;

                        var sortselect = ((FpSpread)c).Name;
                        short intClear = 0;
                        short intClearStart = 0;

                        // A spread whose name is not listed keeps both values at zero and is reset
                        // to two empty rows below.
                        switch (sortselect)
                        {
                            case "sprHouseProperty":
                            case "sprCurrYearSetoff":
                            case "sprSetoffBfLosses":
                            case "sprBfCfLosses":
                            case "sprSetOffCY":
                            case "sprOSAccruDtls":
                            case "sprSchAlMobable":
                            case "sprNatureOFCompany":
                            case "sprDeduction35":
                                intClear = 1;
                                break;

                            case "sprCGSetOffLOsses":
                            case "sprDEP":
                            case "sprDCG":
                            case "sprSch80IA":
                            case "sprSch80IB":
                            case "sprMATC":
                            case "sprOL":
                                intClear = 2;
                                break;

                            case "spr80ICIE":
                            case "sprSCHAMT":
                                intClear = 3;

                                break;
                            case "sprSTCG":
                            case "sprLTCG":
                            case "sprOI":
                            case "sprDDT":
                            case "sprBBS":
                            case "sprMAT":
                                intClear = 4;
                                break;
                            case "sprLTCGLand":
                            case "sprSTCGLand":
                                // The land capital-gain sheets keep their first two rows and first
                                // four columns, and clearing starts at row 2, column 4.
                                intClearStart = 2;
                                intClear = 4;
                                break;
                            case "sprSchBP":
                                intClear = 5;
                                break;
                            case "sprBalanceSheet":
                            case "sprPLAccount":
                            case "sprDPM":
                            case "sprDOA":
                            case "sprManuAc":
                            case "sprTrading":
                            case "sprBPSetOff":
                            case "spr_Trading_Ind":
                            case "sprManu_Ac_Ind":
                            // Here continue moves on to the next control in the inner loop, so
                            // these statement spreads keep all their contents.
                            case "sprIndPL":
                                //Do Nothing
                                continue;

                        }

                        if (intClearStart == 0 & intClear == 0)
                        {
                            // Dropping to zero rows discards every row, and setting two rows then
                            // recreates two blank ones.
                            FarPointSpread.ActiveSheet.RowCount = 0;
                            FarPointSpread.ActiveSheet.RowCount = 2;
                        }
                        else
                        {
                            // The loops stop at the last non-empty row and column, so cells beyond
                            // the used area are not visited.
                            for (int intRow = intClearStart; intRow <= FarPointSpread.ActiveSheet.NonEmptyRowCount - 1; intRow++)
                            {
                                for (int intCol = intClear; intCol <= FarPointSpread.ActiveSheet.NonEmptyColumnCount - 1; intCol++)
                                {
                                    // Checkbox cells are unchecked. A checkbox cell without a
                                    // formula is then also given empty text by the next test.
                                    if (FarPointSpread.ActiveSheet.Cells[intRow, intCol].CellType is FarPoint.Win.Spread.CellType.CheckBoxCellType)
                                    {
                                        FarPointSpread.ActiveSheet.Cells[intRow, intCol].Value = false;
                                    }
                                    // Cells with a formula are kept so that totals still
                                    // recompute, and only plain cells lose their text.
                                    if (Operators.CompareString(FarPointSpread.ActiveSheet.Cells[intRow, intCol].Formula, "", false) == 0)
                                    {
                                        {
                                            FarPointSpread.ActiveSheet.Cells[intRow, intCol].Text = "";
                                        }
                                    }
                                }
                            }
                        }
                    }

                }

                // ClearControlText takes its argument by reference as an object, so the tab page
                // is passed through a local variable.
                object ctrlXs = tabPage;
                TPITRMod1.ClearControlText(ref ctrlXs);
            }

            // Writes the assessment year back into the first cell of the schedule, because the
            // tab-wide clear above may have removed it.
            sprSchUD_Sheet1.Cells[0, 0].Text = TPITRMod1.strAY;

            // Clearing rows and columns before setting both to five leaves a blank five-by-five
            // grid.
            sprIASDetails_Sheet1.RowCount = 0;
            sprIASDetails_Sheet1.ColumnCount = 0;
            sprIASDetails_Sheet1.RowCount = 5;
            sprIASDetails_Sheet1.Columns.Count = 5;

            sprVDA_Sheet1.RowCount = 0;
            sprVDA_Sheet1.RowCount = 5;

            // With its last argument true, ClearRange removes only the data and keeps the
            // formatting, from the origin over the non-empty area of each sheet.
            sprDeduct9_Sheet1.ClearRange(0, 0, sprDeduct9_Sheet1.NonEmptyRowCount, sprDeduct9_Sheet1.NonEmptyColumnCount, true);
            sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, true);

            // These section and turnover fields are blanked explicitly after the tab-wide clear.
            cboTurnOver.Text = "";
            cboSection115CurrAY.Text = "";
            cboSectionCurrAY.Text = "";
            txtSection115CurrAYRecNo.Text = "";
            mskSection115CurrAYDate.Text = "";


        }
    }
}
