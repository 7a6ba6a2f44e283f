/*
 * Handles part of an ITR-6 form: it reads the stored due date, checks whether a 115BAA or 115BAB
 * section is chosen, owner-draws the tab headers, picks where to load return data when the return
 * type changes, and resets the grids and fields. The constructor wires FormClosing, KeyDown and
 * Load, creates the working DataTables and a BackgroundWorker, and then builds the controls. A
 * change of return type builds four file paths from TPITRMod1.DBPath, the assessee number and the
 * assessment year. It then loads the saved file that exists, or offers ClearForm followed by a
 * fill from computation. ClearForm also empties the section combos that Sec115BBA_115BABapp reads.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        /// <summary>
        /// Sets the due-date combo from the first InterestDetails row for the current assessee and
        /// assessment year; with no row, the combo keeps its current text.
        /// </summary>
        private void FillITRDueDate()
        {
            // Single quotes in the year are doubled so the year text stays inside its quoted SQL
            // literal; a null year becomes an empty string.
            TPITRMod1.strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + @" AND AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + @"' ;";
            var dtDueDate = Connect.GetTable(TPITRMod1.strsql);
            // Only the first matching row is read, even if several rows match.
            if (dtDueDate.Rows.Count >= 1)
            {
                // Both values are parsed with Conversions.ToDate, which reads a date string by the
                // current culture. When the stored date equals the parsed literal, the combo shows
                // 31/10/2025; any other stored date is shown as its raw text.
                if (DateTime.Compare(Conversions.ToDate(dtDueDate.Rows[0]["DueDate"].ToString()), Conversions.ToDate("10/12/2025")) == 0)
                    cboITRDueDate.Text = "31/10/2025";
                else
                    cboITRDueDate.Text = dtDueDate.Rows[0]["DueDate"].ToString();
            }
        }

        /// <summary>
        /// Returns true when either the 115BA combo or the current-year section combo holds exactly
        /// 115BAA or 115BAB. For example, cbo115BA = "115BA" with cboSectionCurrAY = "115BAB" gives
        /// true.
        /// </summary>
        private bool Sec115BBA_115BABapp()
        {
            bool functionReturnValue;
            // CompareString with false compares in binary, so "115baa" in lower case does not
            // match. The non-short-circuit | evaluates all four comparisons before the result is
            // chosen.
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
        /// Owner-draw handler for the tab headers: the selected tab is drawn bold and navy, and the
        /// other tabs are drawn black.
        /// </summary>
        private void TabControl1_DrawItem(object sender, DrawItemEventArgs e)
        {
            TabControl TabControl1 = (TabControl)sender;
            Graphics g = e.Graphics;
            string tabName = TabControl1.TabPages[e.Index].Text;
            SizeF sz = g.MeasureString(tabName, TabControl1.Font);
            // Checked arithmetic throws OverflowException instead of wrapping if the bounds are
            // extreme.
            int x = checked(e.Bounds.Left + 6);
            // Centres the text vertically by hand. For bounds at top 0 with height 24 and text
            // height 15, this gives Math.Round(4.5) = 4, because Math.Round rounds halves to even.
            int y = (int)Math.Round(e.Bounds.Top + (e.Bounds.Height - sz.Height) / 2f);
            // Only the unselected branch uses x and y; the selected branch lets StringFormat
            // centre the text vertically inside e.Bounds.
            if (TabControl1.SelectedIndex == e.Index)
            {
                {
                    var withBlock = new StringFormat();
                    withBlock.Alignment = StringAlignment.Near;
                    withBlock.LineAlignment = StringAlignment.Center;
                    // The bold font is based on the TabControl1 field, not the sender cast above,
                    // so it follows that control's font.
                    System.Drawing.Font f = new System.Drawing.Font(this.TabControl1.Font, FontStyle.Bold);
                    e.Graphics.DrawString(this.TabControl1.TabPages[e.Index].Text, f, Brushes.Navy, e.Bounds, new StringFormat(withBlock));
                }
            }
            else
                g.DrawString(tabName, this.Font, Brushes.Black, x, y);
        }

        /// <summary>
        /// NoInlining and NoOptimization keep this method as its own unoptimised stack frame at run
        /// time.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The original, revised, intimation and defective files share one stem and differ only
            // by the suffixes R, T and C. For example, assessee 12 gives "...\ITR\ITR-6 12 <AY>R".
            streReturnFile = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            streReturnFileRevised = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            streReturnFileIntimation = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "T";
            streReturnFileDefective = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "C";
            // Nothing loads while blnLoadFormITR is set, so a change made while the form is
            // loading does not trigger imports or prompts.
            if (!blnLoadFormITR)
            {
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    // FileSystem.Dir returns an empty string when no file matches, so a non-empty
                    // result means a saved revised file exists.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
                    {
                        // FillITRDetails runs before the import, so the JSON values are applied
                        // after it.
                        FillITRDetails();
                        ImportFromJson(streReturnFileRevised);
                        lblFillFrom.Text = "Filled from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        // Calls the fill-from-computation click handler directly with null sender
                        // and arguments.
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Filled from Original Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }

                    // Each of the three branches for a follow-up return ends by copying the
                    // acknowledgement number and date from strAckNo and strAckDate into the
                    // receipt fields.
                    cboReturnCode.Text = "17-Revised Return-139(5)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    // This message is shown every time Rectification is picked, before any file
                    // check.
                    TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
                    txtAssesseeName.Focus();
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
                    {
                        FillITRDetails();
                        ImportFromJson(streReturnFileIntimation);
                        lblFillFrom.Text = "Filled from Saved Data";
                        // Unlike the revised and defective branches, saved rectification data is
                        // flagged in blue, not red.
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
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal), "", false) != 0)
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

                    cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if (Operators.CompareString(FileSystem.Dir(streReturnFile, FileAttribute.Normal), "", false) != 0)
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

        /// <summary>
        /// Events are wired and the DataTables, flags and BackgroundWorker are created before
        /// InitializeComponent, so they already exist while the controls are built. The Load
        /// handler runs later, when the form is shown.
        /// </summary>
        public frmITR6_26()
        {
            this.FormClosing += this.frmITR6_FormClosing;
            this.KeyDown += this.frmITR6_KeyDown;
            this.Load += this.frmITR6_Load;
            this.dtTaxDetails = new DataTable();
            this.strefilingPwd = "";
            this.blnBPSetOff = false;
            this.blnAutoCalculate = false;
            this.blnNonAck = false;
            this.bw = new System.ComponentModel.BackgroundWorker();
            this.dtBS_OthReserve = new DataTable();

            this.dtLTCG_2a = new DataTable();

            this.dtLTCG_9dDed = new DataTable();

            this.dtSTCG_2a = new DataTable();

            this.dtLTCG_Improve = new DataTable();

            this.dtLTCG_DeemedInc = new DataTable();

            this.dtLTCG_Land = new DataTable();

            this.dtLTCG_LandDed = new DataTable();

            this.dtSTCG_DeemedCG = new DataTable();

            this.dtSTCG_6FDed = new DataTable();

            this.dtSTCG_LandDed = new DataTable();

            this.dtSTCG_Land = new DataTable();

            this.dtPL_TR_OOR = new DataTable();

            this.dtPL_TR_ODE = new DataTable();

            this.dtPL_AOI = new DataTable();

            this.dtPL_OthEx = new DataTable();

            this.dtPL_BadD = new DataTable();

            this.dtPL_OthBadD = new DataTable();

            this.dtPL_44AE = new DataTable();

            this.dtBP_Exempt = new DataTable();

            this.dtBP_IncCredited = new DataTable();

            this.dtPLIAS_TR_OOR = new DataTable();

            this.dtPLIAS_TR_ODE = new DataTable();

            this.dtPLIAS_AOI = new DataTable();

            this.dtPLIAS_OthEx = new DataTable();

            this.dtPLIAS_BadD = new DataTable();

            this.dtPLIAS_OthBadD = new DataTable();

            this.dtPLIAS_44AE = new DataTable();

            this.dtPLIAS_ItemsNotRecls = new DataTable();

            this.dtPLIAS_ItemsRecls = new DataTable();

            this.dtOL_Sale = new DataTable();

            this.dtOL_RecOth = new DataTable();

            this.dtOL_Payment = new DataTable();

            // intM starts at 0 for each new form instance.
            this.intM = 0;

            this.InitializeComponent();
        }

        /// <summary>
        /// Calls FillITRDetails first. It then clears each spread placed directly on a tab page,
        /// clears the tab's other controls through ClearControlText, and finally resets a few
        /// sheets and combos one by one.
        /// </summary>
        private void ClearForm()
        {
            FillITRDetails();
            foreach (var tabpage in TabControl1.TabPages)
            {
                foreach (var ctl in ((TabPage)tabpage).Controls)
                {
                    if (ctl is FarPoint.Win.Spread.FpSpread)
                    {
                        var spr = (FarPoint.Win.Spread.FpSpread)ctl;
                        // intOfIFMFlag and intOfLFMFlag are the first row and first column to
                        // clear, so the rows and columns before them are kept. Both flags start at
                        // zero for each spread.
                        short intOfIFMFlag = 0;
                        short intOfLFMFlag = 0;
                        switch (((FarPoint.Win.Spread.FpSpread)ctl).Name)
                        {
                            case "sprHouseProperty":
                            case "sprCurrYearSetoff":
                            case "sprSetoffBfLosses":
                            case "sprBfCfLosses":
                            case "sprSetOffCY":
                            case "sprOSAccruDtls":
                            case "sprSchAlMobable":
                            case "sprNatureOFCompany":
                            // Spreads in this group keep their first column and are cleared from
                            // column 1 onward.
                            case "sprDeduction35":
                                {
                                    intOfLFMFlag = 1;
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
                                    intOfLFMFlag = 2;
                                    break;
                                }

                            case "spr80ICIE":
                            case "sprSCHAMT":
                                {
                                    intOfLFMFlag = 3;
                                    break;
                                }

                            case "sprSTCG":
                            case "sprLTCG":
                            case "sprOI":
                            case "sprDDT":
                            case "sprBBS":
                            case "sprMAT":
                                {
                                    intOfLFMFlag = 4;
                                    break;
                                }

                            case "sprLTCGLand":
                            // These two land sheets keep rows 0 and 1 as well as columns 0 to 3.
                            case "sprSTCGLand":
                                {
                                    intOfIFMFlag = 2;
                                    intOfLFMFlag = 4;
                                    break;
                                }

                            // With 8 non-empty columns, sprSchBP is cleared in columns 5 to 7
                            // only.
                            case "sprSchBP":
                                {
                                    intOfLFMFlag = 5;
                                    break;
                                }

                            case "sprBalanceSheet":
                            case "sprPLAccount":
                            // The continue moves on to the next control, so these spreads are left
                            // untouched; ClearControlText still runs for their tab page.
                            case "sprDPM": //Data is filling from computation itself.
                            case "sprDOA":  //Data is filling from computation itself.
                            case "sprManuAc": //Data is filling from computation itself.
                            case "sprTrading": //Data is filling from computation itself.
                            case "sprBPSetOff":
                            case "sprManu_Ac_Ind":
                            case "spr_Trading_Ind":
                            case "sprIndPL":
                                {
                                    continue;
                                }
                        }

                        // Spreads not named above lose all their rows and are left with two empty
                        // rows.
                        if (intOfIFMFlag == 0 & intOfLFMFlag == 0)
                        {
                            spr.ActiveSheet.RowCount = 0;
                            spr.ActiveSheet.RowCount = 2;
                        }
                        else
                        {
                            short loopstart = intOfIFMFlag;
                            // On an empty sheet, NonEmptyRowCount is 0, so loopTo is -1 and the
                            // loop does not run.
                            int loopTo = checked(spr.ActiveSheet.NonEmptyRowCount - 1);
                            for (int iMFII = loopstart; iMFII <= loopTo; iMFII = checked(iMFII + 1))
                            {
                                short loopstart1 = intOfLFMFlag;
                                int loopTo1 = checked(spr.ActiveSheet.NonEmptyColumnCount - 1);
                                for (int iMFIJ = loopstart1; iMFIJ <= loopTo1; iMFIJ = checked(iMFIJ + 1))
                                {
                                    // Check boxes are unticked, whether or not the cell has a
                                    // formula.
                                    if (spr.ActiveSheet.Cells[iMFII, iMFIJ].CellType is FarPoint.Win.Spread.CellType.CheckBoxCellType)
                                        spr.ActiveSheet.Cells[iMFII, iMFIJ].Value = false;
                                    // Only cells without a formula are blanked, so formula cells
                                    // keep their formulas.
                                    if (Operators.CompareString(spr.ActiveSheet.Cells[iMFII, iMFIJ].Formula, "", false) == 0)
                                        spr.ActiveSheet.Cells[iMFII, iMFIJ].Text = "";
                                }
                            }
                        }
                    }
                }

                // The tab page is put into an object local because ClearControlText takes its
                // argument by ref.
                object objTabs = tabpage;
                TPITRMod1.ClearControlText(ref objTabs);
            }


            // After the clear, the first cell of sprSchUD holds the current assessment year.
            sprSchUD_Sheet1.Cells[0, 0].Text = TPITRMod1.strAY;
            // Setting both counts to zero first drops every cell before the sheet is rebuilt as 5
            // by 5 empty cells.
            sprIASDetails_Sheet1.RowCount = 0;
            sprIASDetails_Sheet1.ColumnCount = 0;
            sprIASDetails_Sheet1.RowCount = 5;
            sprIASDetails_Sheet1.Columns.Count = 5;
            sprVDA_Sheet1.RowCount = 0;
            sprVDA_Sheet1.RowCount = 5;
            // Each of these ranges starts at the top-left cell and covers the sheet's non-empty
            // extent at the time of the call.
            sprDeduct9_Sheet1.ClearRange(0, 0, sprDeduct9_Sheet1.NonEmptyRowCount, sprDeduct9_Sheet1.NonEmptyColumnCount, true);
            sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, true);
            sprHPInterest_Sheet1.ClearRange(0, 0, sprHPInterest_Sheet1.NonEmptyRowCount, sprHPInterest_Sheet1.NonEmptyColumnCount, true);

            cboTurnOver.Text = "";
            cboSection115CurrAY.Text = "";
            // Clearing cboSectionCurrAY here, while cbo115BA is left alone, means
            // Sec115BBA_115BABapp then depends on cbo115BA alone.
            cboSectionCurrAY.Text = "";
            txtSection115CurrAYRecNo.Text = "";
            mskSection115CurrAYDate.Text = "";

        }


    }
}
