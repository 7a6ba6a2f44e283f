/*
 * Part of a Windows Forms screen that loads saved return data for one assessee and assessment year
 * into text boxes, combo boxes and FarPoint grids, and chooses where that data comes from. The
 * SQL-backed loaders build queries from TPITRMod1.intAssesseeNo and TPITRMod1.strAY and keep each
 * query in the shared TPITRMod1.strsql. When the return-type combo changes, the form builds four
 * per-assessee file paths, reloads from whichever saved file exists, or offers to clear the form
 * and refill from computation. A helper reports whether either section combo names 115BAA or
 * 115BAB, and tab headers are owner-drawn so the selected tab stands out.
 */
using System;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using MySql.Data.MySqlClient;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Syncfusion;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using ElveTra;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Office.Interop;
using Microsoft.Office.Interop.Word;

namespace ElveTra
{
    public partial class frmITR6U_25 : Form
    {
        public frmITR6U_25()
        {
            // Closing, key and load handlers are attached to the form's own events before
            // InitializeComponent builds the child controls.
            FormClosing += frmITR6_FormClosing;
            KeyDown += frmITR6_KeyDown;
            this.Load += new System.EventHandler(this.frmITR6_Load);
            InitializeComponent();
        }

        private void FillITRU()
        {
            // Only the year text is escaped, with null treated as an empty string. The numeric
            // assessee number is concatenated as is, and the query overwrites the shared
            // TPITRMod1.strsql.
            TPITRMod1.strsql = "Select * from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + MySqlHelper.EscapeString(TPITRMod1.strAY ?? "") + "'";
            DataTable dtReturn = null;
            dtReturn = (DataTable)Connect.GetTable(TPITRMod1.strsql);
            short intPaymt5 = 0;
            short intPaymt = 0;
            // With no saved row, the method returns at once: the dependent tables below are read
            // only when this main row exists, and the controls keep their current values.
            if (dtReturn.Rows.Count > 0)
            {
                lblFillFrom.Text = "Open Saved Data";
                cboITRUITRType.Text = dtReturn.Rows[0]["Revretu"].ToString();
                mskITRUpan.Text = dtReturn.Rows[0]["Pan"].ToString();
                txtITRUAssesseeName.Text = dtReturn.Rows[0]["AssName"].ToString();
                txtITRUAdhaarNo.Text = dtReturn.Rows[0]["AdhaarNo"].ToString();
                txtITRUAdhaarId.Text = dtReturn.Rows[0]["AadharId"].ToString();
                cboITRUField139.Text = dtReturn.Rows[0]["Wfield"].ToString();
                cboITRUAssyr.Text = dtReturn.Rows[0]["PreFiledRet"].ToString();
                txtITRUAck.Text = dtReturn.Rows[0]["Ackno"].ToString();
                mskITRUDate.Text = dtReturn.Rows[0]["OriginalDate"].ToString();
                txtReceiptNo.Text = txtITRUAck.Text;
                mskRetDate.Text = mskITRUDate.Text;
                cboITRUfill139.Text = dtReturn.Rows[0]["secthprov"].ToString();
                cboITRUpdatingInc.Text = dtReturn.Rows[0]["Itr"].ToString();
                cboITRUTaxcredit.Text = dtReturn.Rows[0]["Taxcre"].ToString();
                cboITRUTaxReturn.Text = dtReturn.Rows[0]["Updretu"].ToString();
                // Conversion.Val reads the leading number of the text and gives 0 when there is
                // none, so an empty or DBNull column shows "0" instead of failing. For example,
                // "1500" stays 1500 and "" becomes 0.
                txtITRUSal.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["Incsal"].ToString()));
                txtITRUHP.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["Inchp"].ToString()));
                txtITRUBP.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["IncBp"].ToString()));
                txtITRUCG.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["Inccg"].ToString()));
                txtITRUOS.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["Incothe"].ToString()));
                txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["TotaddInc"].ToString()));
                txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["Totinc"].ToString()));
                // This value comes from the form's current total-income box, not from the saved
                // row.
                txtITRUTotIncPartBTI.Text = txtBalanceTotalIncome.Text;
                txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["Amtpay"].ToString()));
                txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["Amtref"].ToString()));
                txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["Amtvalidret"].ToString()));
                txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["Refuclaime"].ToString()));
                txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["Totrefissue"].ToString()));
                txtITRU234F.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["Retofinc"].ToString()));
                txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["Regasstax"].ToString()));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["Refuissue"].ToString()));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["Refunotissue"].ToString()));
                txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["Addinc"].ToString()));
                txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["Netmt"].ToString()));
                txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["Taxpaid"].ToString()));
                txtITRURelifamt.Text = Conversions.ToString(Conversion.Val(dtReturn.Rows[0]["Relief89"].ToString()));
                // Setting the row count to 0 and then 5 clears any earlier reason codes before
                // they are rewritten from the top.
                sprITRUReasons_Sheet1.RowCount = 0;
                sprITRUReasons_Sheet1.RowCount = 5;
                // i is a class field, not a local. It counts the reason rows filled so far, so
                // each true flag takes the next free row. For example, if only IncnotRep and
                // Reducarfwd are "True", row 0 gets 2 and row 1 gets 4.
                i = 0;
                // The comparison is an exact, case-sensitive text match. A boolean column renders
                // as "True", and any other text leaves that reason out.
                if (Operators.CompareString(dtReturn.Rows[0]["Retpreviously"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 1;
                    i = i + 1;
                }

                if (Operators.CompareString(dtReturn.Rows[0]["IncnotRep"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 2;
                    i = i + 1;
                }

                if (Operators.CompareString(dtReturn.Rows[0]["wrongHeadInc"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 3;
                    i = i + 1;
                }

                if (Operators.CompareString(dtReturn.Rows[0]["Reducarfwd"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 4;
                    i = i + 1;
                }

                if (Operators.CompareString(dtReturn.Rows[0]["ReduunabsDepr"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 5;
                    i = i + 1;
                }

                if (Operators.CompareString(dtReturn.Rows[0]["RedTaxcredit"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 6;
                    i = i + 1;
                }

                if (Operators.CompareString(dtReturn.Rows[0]["wrongRateTax"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 7;
                    i = i + 1;
                }

                if (Operators.CompareString(dtReturn.Rows[0]["OtherRate"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = "OTH";
                    i = i + 1;
                }

                // The saved interest is added to whatever the box already holds, not written over
                // it. For example, a box showing 100 and a stored 250 give 350, and each further
                // call adds 250 again.
                if (Conversion.Val(dtReturn.Rows[0]["IntUS234B"].ToString()) > 0d)
                {
                    txtInt234B.Text = Conversions.ToString(Conversion.Val(txtInt234B.Text) + Conversion.Val(dtReturn.Rows[0]["IntUS234B"].ToString()));
                }

                TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + MySqlHelper.EscapeString(TPITRMod1.strAY ?? "") + "'";
                dtReturn = new DataTable();
                dtReturn = (DataTable)Connect.GetTable(TPITRMod1.strsql);
                var loopTo = dtReturn.Rows.Count - 1;
                for (int intLoop = 0; intLoop <= loopTo; intLoop++)
                {
                    // The grid grows by one row whenever the write would land on or past its last
                    // row. For example, with 3 rows, writing index 2 first grows the sheet to 4,
                    // which leaves the bottom row blank.
                    if (intLoop >= sprITRUReturn_Sheet1.RowCount - 1)
                    {
                        sprITRUReturn_Sheet1.RowCount += 1;
                    }

                    // The three columns are the year, revised-return value and updated-return
                    // value of each saved row, in the order the query returns them.
                    sprITRUReturn_Sheet1.Cells[intLoop, 0].Text = Conversions.ToString(dtReturn.Rows[intLoop]["DepYear"]);
                    sprITRUReturn_Sheet1.Cells[intLoop, 1].Text = Conversions.ToString(dtReturn.Rows[intLoop]["RevRet"]);
                    sprITRUReturn_Sheet1.Cells[intLoop, 2].Text = Conversions.ToString(dtReturn.Rows[intLoop]["UpdRet"]);
                }

                TPITRMod1.strsql = "Select * from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + MySqlHelper.EscapeString(TPITRMod1.strAY ?? "") + "'";
                dtReturn = new DataTable();
                dtReturn = (DataTable)Connect.GetTable(TPITRMod1.strsql);
                var loopTo1 = dtReturn.Rows.Count - 1;
                // Payment rows are split between two grids by an exact, case-sensitive match on
                // PaymentType. Each grid has its own short counter, so rows pack from the top of
                // their own sheet and keep the query's order.
                for (int intLoop = 0; intLoop <= loopTo1; intLoop++)
                {
                    if (Operators.ConditionalCompareObjectEqual(dtReturn.Rows[intLoop]["PaymentType"], "140B(1)", false))
                    {
                        // This uses the same grow-before-write rule as the return grid, applied
                        // against this sheet's own counter.
                        if (intPaymt5 >= sprITRUTxPayment_Sheet1.RowCount - 1)
                        {
                            sprITRUTxPayment_Sheet1.RowCount += 1;
                        }

                        sprITRUTxPayment_Sheet1.Cells[intPaymt5, 0].Text = Conversions.ToString(dtReturn.Rows[intLoop]["Bsrcode"]);
                        sprITRUTxPayment_Sheet1.Cells[intPaymt5, 1].Text = Conversions.ToString(dtReturn.Rows[intLoop]["Paymdate"]);
                        sprITRUTxPayment_Sheet1.Cells[intPaymt5, 2].Text = Conversions.ToString(dtReturn.Rows[intLoop]["Challanno"]);
                        sprITRUTxPayment_Sheet1.Cells[intPaymt5, 3].Text = Conversions.ToString(dtReturn.Rows[intLoop]["Amt"]);
                        intPaymt5 = (short)(intPaymt5 + 1);
                    }
                    else
                    {
                        if (intPaymt >= sprITRUTxPayment2_Sheet1.RowCount - 1)
                        {
                            sprITRUTxPayment2_Sheet1.RowCount += 1;
                        }

                        sprITRUTxPayment2_Sheet1.Cells[intPaymt, 0].Text = Conversions.ToString(dtReturn.Rows[intLoop]["Bsrcode"]);
                        sprITRUTxPayment2_Sheet1.Cells[intPaymt, 1].Text = Conversions.ToString(dtReturn.Rows[intLoop]["Paymdate"]);
                        sprITRUTxPayment2_Sheet1.Cells[intPaymt, 2].Text = Conversions.ToString(dtReturn.Rows[intLoop]["Challanno"]);
                        sprITRUTxPayment2_Sheet1.Cells[intPaymt, 3].Text = Conversions.ToString(dtReturn.Rows[intLoop]["Amt"]);
                        intPaymt = (short)(intPaymt + 1);
                    }
                }
                // Both change handlers are called directly with a null sender and null event args
                // once every payment row is in place.
                sprITRUTxPayment_Change(null, null);
                sprITRUTxPayment2_Change(null, null);
                TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + MySqlHelper.EscapeString(TPITRMod1.strAY ?? "") + "'";
                dtReturn = new DataTable();
                dtReturn = (DataTable)Connect.GetTable(TPITRMod1.strsql);
                var loopTo2 = dtReturn.Rows.Count - 1;
                for (int intLoop = 0; intLoop <= loopTo2; intLoop++)
                {
                    if (intLoop >= sprITRUReturn_Sheet1.RowCount - 1)
                    {
                        sprITRUReturn_Sheet1.RowCount += 1;
                    }

                    // This pass reads the same three ITRUDep columns into the same grid rows.
                    // Plain ToString is used on the column values here.
                    sprITRUReturn_Sheet1.Cells[intLoop, 0].Text = dtReturn.Rows[intLoop]["DepYear"].ToString();
                    sprITRUReturn_Sheet1.Cells[intLoop, 1].Text = dtReturn.Rows[intLoop]["RevRet"].ToString();
                    sprITRUReturn_Sheet1.Cells[intLoop, 2].Text = dtReturn.Rows[intLoop]["UpdRet"].ToString();
                }
            }
        }

        private void FillITRDueDate()
        {
            // The query builds its filter the same way as the loaders above, and leaves the combo
            // untouched when no interest row exists.
            TPITRMod1.strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + MySqlHelper.EscapeString(TPITRMod1.strAY ?? "") + "' ;";
            DataTable dtInt = Connect.GetTable(TPITRMod1.strsql);
            if (dtInt.Rows.Count >= 1)
            {
                // Both sides are parsed with Conversions.ToDate, so the fixed literal's calendar
                // day follows the current culture's date format. When the stored date equals it, a
                // fixed substitute text is shown; otherwise the stored text is copied unchanged.
                if (DateTime.Compare(Conversions.ToDate(dtInt.Rows[0]["DueDate"].ToString()), Conversions.ToDate("10/12/2025")) == 0)
                {
                    cboITRDueDate.Text = "31/10/2025";
                }
                else
                {
                    cboITRDueDate.Text = dtInt.Rows[0]["DueDate"].ToString();
                }
            }
        }


        /// <summary>
        /// Returns true when either cbo115BA or cboSectionCurrAY shows exactly "115BAA" or
        /// "115BAB". The match is case-sensitive, and any other text, including empty, gives false.
        /// The non-short-circuit | evaluates all four comparisons, which does not change the
        /// result.
        /// </summary>
        private bool Sec115BBA_115BABapp()
        {
            bool functionReturnValue;
            if (Operators.CompareString(cbo115BA.Text, "115BAA", false) == 0 | Operators.CompareString(cbo115BA.Text, "115BAB", false) == 0 | Operators.CompareString(cboSectionCurrAY.Text, "115BAB", false) == 0  | Operators.CompareString(cboSectionCurrAY.Text, "115BAA", false) == 0)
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
        /// Owner-draw handler that paints each tab header: the selected tab in bold navy, the
        /// others in plain black.
        /// </summary>
        private void TabControl1_DrawItem(object sender, DrawItemEventArgs e)
        {
            Graphics ge;
            string title;
            int title_Left;
            int title_Top;
            System.Drawing.SizeF title_Size;
            var tabControl1 = (TabControl)sender;
            ge = e.Graphics;
            title = tabControl1.TabPages[e.Index].Text;
            title_Size = ge.MeasureString(title, tabControl1.Font);
            title_Left = e.Bounds.Left + 6;
            // Vertically centres the measured text. For example, bounds at top 2 and height 20
            // with text 13 high give 2 + 3.5 = 5.5, which Math.Round takes to 6.
            title_Top = (int)Math.Round(e.Bounds.Top + (e.Bounds.Height - title_Size.Height) / 2f);
            if (tabControl1.SelectedIndex == e.Index)
            {
                // The selected tab is drawn into the whole bounds with near horizontal and centred
                // vertical alignment, using TabControl1's font in bold and its page text.
                System.Drawing.StringFormat sf = new System.Drawing.StringFormat();
                sf.Alignment = System.Drawing.StringAlignment.Near;
                sf.LineAlignment = System.Drawing.StringAlignment.Center;
                System.Drawing.Font _Font = new System.Drawing.Font(TabControl1.Font, FontStyle.Bold);
                e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, _Font, Brushes.Navy, e.Bounds, new System.Drawing.StringFormat(sf));
            }
            else
            {
                // Unselected tabs use the form's Font at a fixed 6-pixel left inset instead of the
                // StringFormat layout.
                ge.DrawString(title, Font, Brushes.Black, title_Left, title_Top);
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The four paths differ only by suffix: none for the original, then R, T and C. For
            // example, assessee 7 with strAY "AB" gives the revised path DBPath + "\ITR\ITR-6 7
            // ABR". They are stored in fields for use elsewhere in the form.
            streReturnFile = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            streReturnFileRevised = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            streReturnFileIntimation = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "T";
            streReturnFileDefective = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "C";
            // While blnLoadFormITR is set, the paths are refreshed but no data is loaded or
            // prompted for, so changing the combo during form load does not trigger imports.
            if (!blnLoadFormITR)
            {
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    // FileSystem.Dir returns an empty string when no file matches, so a non-empty
                    // result means a saved revised file exists.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised), "", false) != 0)
                    {
                        // FillITRDetails runs before the JSON import, so values from the saved
                        // file are applied on top of the freshly filled details.
                        FillITRDetails();
                        ImportFromJson(streReturnFileRevised);
                        lblFillFrom.Text = "Filled from Saved Data"; ;
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR." + "Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        // On Yes the form is cleared first, and then the computation fill runs
                        // with null sender and args. On No the current data stays, and only the
                        // label changes.
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Filled from Original Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }

                    // In every outcome of the revised branch, the return code and the
                    // acknowledgement number and date are set from the strAckNo and strAckDate
                    // fields.
                    cboReturnCode.Text = "17-Revised Return-139(5)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;

                }
                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    // Unlike the other branches, rectification always shows this information
                    // message first and moves focus to the assessee name. It sets no return code,
                    // and its saved-data label is blue, not red.
                    TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
                    txtAssesseeName.Focus();
                    // This branch looks for the file with the T suffix and otherwise follows the
                    // same saved, prompt or keep pattern as the revised branch.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation), "", false) != 0)
                    {
                        FillITRDetails();
                        ImportFromJson(streReturnFileIntimation);
                        lblFillFrom.Text = "Filled from Saved Data"; ;
                        lblFillFrom.ForeColor = Color.Blue;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR." + "Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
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
                    // This branch uses the file with the C suffix, and in every outcome it sets
                    // the 139(9) response code along with the acknowledgement fields.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective), "", false) != 0)
                    {
                        FillITRDetails();
                        ImportFromJson(streReturnFileDefective);
                        lblFillFrom.Text = "Filled from Saved Data"; ;
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR." + "Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Filled from Original Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }

                    cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if (Operators.CompareString(FileSystem.Dir(streReturnFile), "", false) != 0)
                {
                    ImportFromJson(streReturnFile);
                    lblFillFrom.Text = "Filled from Saved Data"; ;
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
}
