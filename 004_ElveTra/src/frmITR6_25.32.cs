/*
 * Part of a Windows Forms tax-return screen that resets its grids and input controls, reads the
 * return due date from the InterestDetails table, tests which concessional tax section is
 * selected, owner-draws the tab headers, and reloads data when the return type changes. Most of
 * this depends on shared values in TPITRMod1: the assessee number, the assessment year in strAY,
 * and the database folder. The return-type handler ties the pieces together. It looks for a saved
 * file built from those values and loads it through FillITRDetails and ImportFromJson. If no file
 * exists, it offers to run ClearForm and refill from the computation. It does nothing while
 * blnLoadFormITR is set.
 */
using System;
using MySql.Data.MySqlClient;
using System.Data;
using FarPoint.Win.Spread;
using System.Security.Cryptography;
using FarPoint.Win.Spread.CellType;
using ElveTra.My;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using System.Drawing;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Resets every tab to an empty state. FillITRDetails runs first, then each spread on each
        /// tab is cleared according to its name, then the remaining controls of that tab are
        /// cleared. Several named grids are then rebuilt or cleared separately.
        /// </summary>
        private void ClearForm()
        {

            FillITRDetails();

            foreach (System.Windows.Forms.TabPage mytab in TabControl1.TabPages)
            {
                // Only FpSpread controls are handled in this loop. Other controls on the tab are
                // cleared afterwards by ClearControlText.
                foreach (object myCtrl in mytab.Controls)
                {
                    if (myCtrl is FarPoint.Win.Spread.FpSpread)
                    {
                        FarPoint.Win.Spread.FpSpread objxSpread = (FarPoint.Win.Spread.FpSpread)myCtrl;
                        // intr holds the first column to clear and intC holds the first row to
                        // clear. Both start at 0, so any spread not matched below is fully reset.
                        short intr = 0;
                        short intC = 0;

                        switch (((FarPoint.Win.Spread.FpSpread)myCtrl).Name ?? "")
                        {
                            // For these spreads clearing starts at column 1, so column 0 of every
                            // row is kept.
                            case "sprHouseProperty":
                            case "sprCurrYearSetoff":
                            case "sprSetoffBfLosses":
                            case "sprBfCfLosses":
                            case "sprSetOffCY":
                            case "sprOSAccruDtls":
                            case "sprSchAlMobable":
                            case "sprNatureOFCompany":
                            case "sprDeduction35":
                                {
                                    intr = 1;
                                    break;
                                }

                            case "sprCGSetOffLOsses":
                            case "sprDEP":
                            case "sprDCG":
                            case "sprSch80IA":
                            case "sprSch80IB":
                            case "sprMATC":
                            case "sprOL":
                                {
                                    intr = 2;
                                    break;
                                }

                            case "spr80ICIE":
                            case "sprSCHAMT":
                                {
                                    intr = 3;
                                    break;
                                }

                            case "sprSTCG":
                            case "sprLTCG":
                            case "sprOI":
                            case "sprDDT":
                            case "sprBBS":
                            case "sprMAT":
                                {
                                    intr = 4;
                                    break;
                                }

                            // These two land grids keep their first two rows as well as columns 0
                            // to 3, so clearing starts at row 2 and column 4.
                            case "sprLTCGLand":
                            case "sprSTCGLand":
                                {
                                    intC = 2;
                                    intr = 4;
                                    break;
                                }

                            case "sprSchBP":
                                {
                                    intr = 5;
                                    break;
                                }

                            // Inside a switch, continue applies to the enclosing foreach. These
                            // spreads are skipped entirely and keep all their content.
                            case "sprBalanceSheet":
                            case "sprPLAccount":
                            case "sprDPM":
                            case "sprDOA":
                            case "sprManuAc":
                            case "sprTrading":
                            case "sprBPSetOff":
                            case "spr_Trading_Ind":
                            case "sprManu_Ac_Ind":
                            case "sprIndPL":
                                {
                                    // no data required
                                    continue;
                                }

                            default:
                                {
                                    break;
                                }
                        }

                        // With no start offsets, the sheet is truncated to 0 rows and regrown to
                        // 2. All existing rows are dropped rather than blanked.
                        if (intC == 0 & intr == 0)
                        {
                            objxSpread.ActiveSheet.RowCount = 0;
                            objxSpread.ActiveSheet.RowCount = 2;
                        }
                        else
                        {
                            short intR1 = intC;
                            // The loop bound is the last non-empty row. On an empty sheet the
                            // count is 0, so the bound is -1 and no row is visited. For example,
                            // sprSTCG with 6 non-empty rows and 9 non-empty columns gets rows 0 to
                            // 5 and columns 4 to 8 cleared.
                            int intCnt = checked((int)Math.Round((double)objxSpread.ActiveSheet.NonEmptyRowCount - 1));
                            for (int intR = intR1; intR <= intCnt; intR++)
                            {
                                short intC1 = intr;
                                int intCnt1 = checked((int)Math.Round((double)objxSpread.ActiveSheet.NonEmptyColumnCount - 1));
                                for (int intC2 = intC1; intC2 <= intCnt1; intC2++)
                                {
                                    // Checkbox cells are unticked by setting their value to false.
                                    // Their text is then also blanked below if they hold no
                                    // formula.
                                    if (objxSpread.ActiveSheet.Cells[intR, intC2].CellType is FarPoint.Win.Spread.CellType.CheckBoxCellType)
                                    {
                                        objxSpread.ActiveSheet.Cells[intR, intC2].Value = false;
                                    }
                                    // Only cells without a formula have their text blanked.
                                    // Formula cells keep their formula and go on computing from
                                    // the cleared inputs.
                                    if (Operators.CompareString(objxSpread.ActiveSheet.Cells[intR, intC2].Formula, "", false) == 0)
                                    {
                                        objxSpread.ActiveSheet.Cells[intR, intC2].Text = "";
                                    }
                                }
                            }
                        }
                    }
                }

                object argmyTab = mytab;
                // ClearControlText takes the tab by reference as an object, so the tab is first
                // copied into a local object variable.
                TPITRMod1.ClearControlText(ref argmyTab);
            }


            // The first cell of the sprSchUD sheet is refilled with the current assessment year
            // after clearing.
            sprSchUD_Sheet1.Cells[0, 0].Text = TPITRMod1.strAY;
            // Setting the counts to 0 first discards all existing cells. The sheet is then rebuilt
            // as an empty 5 by 5 grid.
            sprIASDetails_Sheet1.RowCount = 0;
            sprIASDetails_Sheet1.ColumnCount = 0;
            sprIASDetails_Sheet1.RowCount = 5;
            sprIASDetails_Sheet1.Columns.Count = 5;

            sprVDA_Sheet1.RowCount = 0;
            sprVDA_Sheet1.RowCount = 5;

            // ClearRange with dataOnly set to true removes values over the whole non-empty block
            // from row 0, column 0, but leaves formatting in place.
            sprDeduct9_Sheet1.ClearRange(0, 0, sprDeduct9_Sheet1.NonEmptyRowCount, sprDeduct9_Sheet1.NonEmptyColumnCount, true);
            sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, true);

            // 16-Aug-2021 - Start
            sprHPInterest_Sheet1.ClearRange(0, 0, sprHPInterest_Sheet1.NonEmptyRowCount, sprHPInterest_Sheet1.NonEmptyColumnCount, true);
            // These turnover and section controls are blanked explicitly here, in addition to the
            // per-tab ClearControlText pass.
            cboTurnOver.Text = "";
            cboSection115CurrAY.Text = "";
            cboSectionCurrAY.Text = "";
            txtSection115CurrAYRecNo.Text = "";
            mskSection115CurrAYDate.Text = "";
            // 16-Aug-2021 - End 

        }

        // 10th June 2022 - To set and fetch the ITR Due Date
        private void FillITRDueDate()
        {
            // Single quotes in strAY are doubled so the value stays inside the quoted SQL literal.
            // The assessee number is inserted as plain digits.
            TPITRMod1.strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' ;";
            System.Data.DataTable dtr = Connect.GetTable(TPITRMod1.strsql);
            // 31-Jul-2022 - Code Begins
            if (dtr.Rows.Count >= 1)
            {
                // Only the first matching row is read; if there is none, cboITRDueDate keeps its
                // current text. A stored due date equal to the fixed date in the code is shown as
                // the fixed replacement text. Any other date is shown exactly as the database
                // returns it as a string.
                if (DateTime.Compare(Conversions.ToDate(dtr.Rows[0]["DueDate"].ToString()), Conversions.ToDate("10/12/2025")) == 0)
                {
                    cboITRDueDate.Text = "31/10/2025";
                }
                else
                {
                    cboITRDueDate.Text = dtr.Rows[0]["DueDate"].ToString();
                }
            }
            // 31-Jul-2022 - Code Ends
        }

        /// <summary>
        /// Returns true when either the earlier-year section combo or the current-year section
        /// combo reads exactly one of the two section codes. The comparison is binary, so case and
        /// spacing must match. All four tests are evaluated because | does not short-circuit.
        /// </summary>
        private bool Sec115BBA_115BABapp()
        {
            bool functionReturnValue = default;
            if (Operators.CompareString(cbo115BA.Text, "115BAA", false) == 0 | Operators.CompareString(cbo115BA.Text, "115BAB", false) == 0 | Operators.CompareString(cboSectionCurrAY.Text, "115BAB", false) == 0 | Operators.CompareString(cboSectionCurrAY.Text, "115BAA", false) == 0)
            {
                functionReturnValue = true;
            }
            else
            {
                functionReturnValue = false;
            }
            return functionReturnValue;
        }

        /// <summary>
        /// Owner-draw handler for the tab strip. The selected tab is drawn bold in navy; the others
        /// are drawn in the form's font in black.
        /// </summary>
        private void TabControl1_DrawItem(object sender, System.Windows.Forms.DrawItemEventArgs e)
        {

            System.Windows.Forms.TabControl tc = default;
            tc = (System.Windows.Forms.TabControl)sender;

            Graphics g;
            string tabImageFile;
            string tabHeaderText;
            int headerX, headerY;
            System.Drawing.SizeF stringSize = default;

            g = e.Graphics;
            tabHeaderText = tc.TabPages[e.Index].Text;
            stringSize = g.MeasureString(tabHeaderText, tc.Font);
            headerX = checked(e.Bounds.Left + 6);
            // The text is centred vertically in the tab bounds. For example, with Top 2, Height 20
            // and a text height of 13, the result is 2 + 3.5 = 5.5, which Math.Round takes to the
            // even value 6.
            headerY = checked((int)Math.Round((double)(e.Bounds.Top + (e.Bounds.Height - stringSize.Height) / 2f)));

            if (tc.SelectedIndex == e.Index)
            {
                var centerFormating = new StringFormat();
                centerFormating.Alignment = StringAlignment.Near;
                centerFormating.LineAlignment = StringAlignment.Center;
                var Highlighted_font = new Font(TabControl1.Font, FontStyle.Bold);
                // The selected tab is drawn into the whole bounds rectangle instead of at headerX
                // and headerY. The format keeps it left-aligned and vertically centred. Its font
                // is taken from TabControl1 rather than from the sender.
                e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, Highlighted_font, Brushes.Navy, (RectangleF)e.Bounds, new StringFormat(centerFormating));
            }
            else
            {
                g.DrawString(tabHeaderText, this.Font, Brushes.Black, headerX, headerY);
            }

        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)]
        private void cboReturnType_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            // Four candidate save files share one base name made from the assessee number and
            // assessment year in the ITR folder under DBPath. The revised, intimation and
            // defective files add the suffixes R, T and C.
            streReturnFile = TPITRMod1.DBPath + @"\ITR\" + "ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            streReturnFileRevised = TPITRMod1.DBPath + @"\ITR\" + "ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            streReturnFileIntimation = TPITRMod1.DBPath + @"\ITR\" + "ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "T";
            streReturnFileDefective = TPITRMod1.DBPath + @"\ITR\" + "ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "C";
            // While blnLoadFormITR is true the handler does nothing, so setting the combo during
            // form load does not trigger loading or prompts.
            if (!blnLoadFormITR)
            {
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    // FileSystem.Dir returns an empty string when no file matches, so a non-empty
                    // result means the saved file exists.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, Microsoft.VisualBasic.FileAttribute.Normal), "", false) != 0)
                    {
                        // FillITRDetails runs before the import, so values missing from the saved
                        // file keep what FillITRDetails set.
                        FillITRDetails();
                        ImportFromJson(streReturnFileRevised);
                        lblFillFrom.Text = "Filled from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        // On Yes the form is wiped first, and then the computation fill runs
                        // through its click handler with null arguments. On No the current
                        // contents are kept, and the label reports that they come from the
                        // original data.
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }

                    else
                    {
                        lblFillFrom.Text = "Filled from Original Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;

                    }
                    // Whichever branch ran, a revised return is given this return code and the
                    // stored acknowledgement number and date.
                    cboReturnCode.Text = "17-Revised Return-139(5)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    // The rectification branch shows this notice and moves focus to the name box
                    // before loading. Unlike the revised and defective branches, it does not
                    // change the return code.
                    TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
                    txtAssesseeName.Focus();
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, Microsoft.VisualBasic.FileAttribute.Normal), "", false) != 0)
                    {
                        FillITRDetails();
                        ImportFromJson(streReturnFileIntimation);
                        lblFillFrom.Text = "Filled from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }

                    else
                    {
                        lblFillFrom.Text = "Filled from Original Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;

                    }
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective, Microsoft.VisualBasic.FileAttribute.Normal), "", false) != 0)
                    {
                        FillITRDetails();
                        ImportFromJson(streReturnFileDefective);
                        lblFillFrom.Text = "Filled from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }

                    else
                    {
                        lblFillFrom.Text = "Filled from Original Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;

                    }
                    // A defective-return response gets this return code and the stored
                    // acknowledgement details.
                    cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else
                {
                    // Any other return type loads the base file without calling FillITRDetails
                    // first and without a prompt. The receipt number and return date are left
                    // unchanged.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFile, Microsoft.VisualBasic.FileAttribute.Normal), "", false) != 0)
                    {
                        ImportFromJson(streReturnFile);
                        lblFillFrom.Text = "Filled from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Red;
                    }
                    else
                    {
                        lblFillFrom.Text = "Filled from Computation";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }
                }
            }
        }
        /// <summary>
        /// The closing, key and load handlers are attached before InitializeComponent builds the
        /// controls. The load handler only runs later, when the form is shown.
        /// </summary>
        public frmITR6_25()
        {
            FormClosing += frmITR6_FormClosing;
            KeyDown += frmITR6_KeyDown;
            Load += frmITR6_Load;
            InitializeComponent();
        }
    }
}
