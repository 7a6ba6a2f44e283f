/*
 * Fills the updated-return (ITR-U) part of this form from an ITR7 object read from JSON, and
 * handles toolbar and grid events for the form. ImportITRU copies Part A values into text boxes,
 * combos and the reasons grid. It then copies Part B amounts into text boxes and both tax-payment
 * grids, and calls each grid's change handler so values derived from the grids reflect the
 * imported rows. The form-level counter i is shared by the three import loops, and each loop
 * resets it before use. The other handlers set toolbar tooltips and add a row when the user
 * advances past the end of a schedule grid. They also split a picked "code - description" combo
 * entry into two cells, total the tax-relief schedule, and start the upload either in a separate
 * form or on a background login worker.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Syncfusion.DocToPDFConverter;
using Microsoft.Office.Interop.Word;
using MySql.Data.MySqlClient;
using Microsoft.Win32;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;
using Syncfusion.DocIO.DLS;
using ElveTra.My;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads ITR7 without reassigning it, even though it is passed by ref. Controls are only
        /// written when their source value is present, so a missing section leaves the earlier
        /// contents on screen. For example, with Applicable_139_8A null, the ITR type,
        /// acknowledgement and date boxes keep their old values. A null Part A skips straight to
        /// Part B, and a null Part B returns after Part A.
        /// </summary>
        private void ImportITRU(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
        {
            // The enumerators are declared before their try blocks so that each finally block can
            // dispose the one it uses.
            List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson>.Enumerator enumerator = default;
            BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson current;
            SheetView activeSheet;
            if (!(ITR7.PartA_139_8A == null))
            {
                mskITRUpan.Text = ITR7.PartA_139_8A.PAN;
                txtITRUAssesseeName.Text = Strings.Trim(ITR7.PartA_139_8A.Name);
                // Only the exact text "Y" gives "Yes". Any other value, including null, which VB
                // string comparison treats as empty, gives "No".
                cboITRUAssyr.Text = Operators.CompareString(ITR7.PartA_139_8A.PreviouslyFiledForThisAY, "Y", false) != 0 ? "No" : "Yes";
                if (!(ITR7.PartA_139_8A.PreviouslyFiledForThisAY_139_8A == null))
                    cboITRUField139.SelectedIndex = checked((int)Math.Round(Conversions.ToDouble(ITR7.PartA_139_8A.PreviouslyFiledForThisAY_139_8A) - 1.0));
                if (!(ITR7.PartA_139_8A.Applicable_139_8A == null))
                {
                    cboITRUITRType.Text = ITR7.PartA_139_8A.Applicable_139_8A.ITRForm;
                    txtITRUAck.Text = ITR7.PartA_139_8A.Applicable_139_8A.AcknowledgementNo;
                    if (!(ITR7.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate == null))
                        mskITRUDate.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate), "dd/MM/yyyy");
                }
                cboITRUfill139.Text = Operators.CompareString(ITR7.PartA_139_8A.LaidOutIn_139_8A, "Y", false) != 0 ? "No" : "Yes";
                cboITRUpdatingInc.Text = ITR7.PartA_139_8A.ITRFormUpdatingInc;
                // i is a form-level field used as the row cursor. It must be reset here because
                // the Part B loops reuse it.
                i = 0;
                if (ITR7.PartA_139_8A.UpdatingInc != null && ITR7.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls != null)
                {
                    try
                    {
                        enumerator = ITR7.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls.GetEnumerator();
                        while (enumerator.MoveNext())
                        {
                            current = enumerator.Current;
                            // The grid grows whenever i reaches its last row, so one empty row is
                            // always left below the reasons. Starting from a one-row grid with two
                            // reasons, RowCount goes 1 to 2 (row 0 written), then 2 to 3 (row 1
                            // written).
                            if (i >= checked(sprITRUReasons_Sheet1.RowCount - 1))
                            {
                                SheetView sheetView1 = sprITRUReasons_Sheet1;
                                activeSheet = sheetView1;
                                sheetView1.RowCount = checked(activeSheet.RowCount + 1);
                            }
                            sprITRUReasons_Sheet1.Cells[i, 0].Value = current.ReasonsForUpdatingIncome;
                            // This increments i through a ref local under checked arithmetic, so
                            // it behaves like i++ but throws on overflow.
                            ref int local = ref i;
                            int num1 = checked(unchecked(i) + 1);
                            local = num1;
                        }
                    }
                    finally
                    {
                        enumerator.Dispose();
                    }
                }
                if (ITR7.PartA_139_8A.UpdatedReturnDuringPeriod != null && Operators.CompareString(ITR7.PartA_139_8A.UpdatedReturnDuringPeriod, "", false) != 0)
                    cboITRUTaxReturn.SelectedIndex = checked((int)Math.Round(Conversions.ToDouble(ITR7.PartA_139_8A.UpdatedReturnDuringPeriod) - 1.0));
            }
            List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartB_ATIJson.TaxPaymentsJson>.Enumerator enumerator1 = default;
            BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartB_ATIJson.TaxPaymentsJson current1;
            List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartB_ATIJson.TaxPaymentsJson>.Enumerator enumerator2 = default;
            // Without Part B, nothing below runs, so the tax-payment grids and their change
            // handlers are left untouched.
            if (ITR7.PartB_ATI == null)
                return;
            if (!(ITR7.PartB_ATI.HeadOfInc == null))
            {
                // Each amount goes through Val and back to text, so the box holds a plain number.
                // Val keeps only the leading numeric part of a string.
                txtITRUHP.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.HeadOfInc.IncomeFromHP));
                txtITRUBP.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.HeadOfInc.IncomeFromBP));
                txtITRUCG.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.HeadOfInc.IncomeFromCG));
                txtITRUOS.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.HeadOfInc.IncomeFromOS));
                txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.HeadOfInc.Total));
            }
            txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.LatestTotInc));
            txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.UpdatedTotInc));
            txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.AmtPayable));
            txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.AmtRefundable));
            txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.LastAmtPayable));
            txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.Refund));
            txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.TotRefund));
            txtITRU234F.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.FeeIncUS234F));
            txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.RegAssessementTAX));
            txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.AggrLiabilityRefund));
            txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.AggrLiabilityNoRefund));
            txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.AddtnlIncTax));
            txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.NetPayable));
            txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.TaxUS140B));
            txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_ATI.TaxDue10_11));
            // The cursor is reset before filling the first tax-payment schedule.
            i = 0;
            if (ITR7.PartB_ATI.ScheduleIT1 != null && ITR7.PartB_ATI.ScheduleIT1.TaxPayment1 != null && ITR7.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments != null)
            {
                try
                {
                    enumerator1 = ITR7.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments.GetEnumerator();
                    while (enumerator1.MoveNext())
                    {
                        current1 = enumerator1.Current;
                        // Unlike the reasons loop, this test uses NonEmptyRowCount, which rises as
                        // rows are filled. On an empty grid the threshold starts at -1 and stays
                        // one step behind i, so each imported payment adds one row to RowCount.
                        if (i >= checked(sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1))
                        {
                            SheetView sheetView1 = sprITRUTxPayment_Sheet1;
                            activeSheet = sheetView1;
                            sheetView1.RowCount = checked(activeSheet.RowCount + 1);
                        }
                        sprITRUTxPayment_Sheet1.Cells[i, 0].Text = current1.BSRCode;
                        // The date cell is written only when DateDep parses as a date. Otherwise
                        // the cell keeps whatever it held before.
                        if (Information.IsDate(current1.DateDep))
                            sprITRUTxPayment_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(current1.DateDep), "dd/MM/yyyy");
                        // The challan serial number is stored as a cell Value, while the other
                        // columns are set through Text.
                        sprITRUTxPayment_Sheet1.Cells[i, 2].Value = current1.SrlNoOfChaln;
                        sprITRUTxPayment_Sheet1.Cells[i, 3].Text = Conversions.ToString(current1.Amt);
                        ref int local = ref i;
                        int num1 = checked(unchecked(i) + 1);
                        local = num1;
                    }
                }
                finally
                {
                    enumerator1.Dispose();
                }
            }
            // Runs the grid's change handler once with null arguments after the rows are in place.
            // That handler therefore cannot rely on sender or e.
            sprITRUTxPayment_Change(null, null);
            // The same cursor and the current1 variable are reused for the second schedule, which
            // fills a separate grid with the same column layout.
            i = 0;
            if (ITR7.PartB_ATI.ScheduleIT2 != null && ITR7.PartB_ATI.ScheduleIT2.TaxPayment2 != null && ITR7.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments != null)
            {
                try
                {
                    enumerator2 = ITR7.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments.GetEnumerator();
                    while (enumerator2.MoveNext())
                    {
                        current1 = enumerator2.Current;
                        // Grows the second grid the same way as the first, one row per payment
                        // when the grid starts empty.
                        if (i >= checked(sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1))
                        {
                            SheetView sheetView1 = sprITRUTxPayment2_Sheet1;
                            activeSheet = sheetView1;
                            sheetView1.RowCount = checked(activeSheet.RowCount + 1);
                        }
                        sprITRUTxPayment2_Sheet1.Cells[i, 0].Text = current1.BSRCode;
                        if (Information.IsDate(current1.DateDep))
                            sprITRUTxPayment2_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(current1.DateDep), "dd/MM/yyyy");
                        sprITRUTxPayment2_Sheet1.Cells[i, 2].Value = current1.SrlNoOfChaln;
                        sprITRUTxPayment2_Sheet1.Cells[i, 3].Text = Conversions.ToString(current1.Amt);
                        ref int local = ref i;
                        int num1 = checked(unchecked(i) + 1);
                        local = num1;
                    }
                }
                finally
                {
                    enumerator2.Dispose();
                }
            }
            // Runs the second grid's change handler once with null arguments so its derived values
            // reflect the imported rows.
            sprITRUTxPayment2_Change(null, null);
        }

        private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
        }

        private void PicGenerateXML_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicGenerateJson, "Generate json [F6]");
        }

        private void PicImportXML_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicImportJson, "Import json File [F10]");
        }

        private void PicNonEReturnAckno_MouseHover(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
        }

        private void PicPreview_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicPreview, "Preview [F8]");
        }

        private void PicPrint_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicPrint, "Print [F9]");
        }

        private void PicSave_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicSave, "Save [F3]");
        }

        /// <summary>
        /// With the checkbox set, the single shared upload form is shown and brought forward.
        /// Otherwise each click creates a new BackgroundWorker, which runs the login handler off
        /// the UI thread and then the completion handler.
        /// </summary>
        private void PicUploadReturn_Click(object sender, EventArgs e)
        {
            if (ChkuploadITR.Checked)
            {
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.Show();
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
            {
                BackgroundWorker backgroundWorker = new BackgroundWorker();
                backgroundWorker.DoWork += new DoWorkEventHandler(bwDitLogin_DoWork);
                backgroundWorker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bwDitLogin_RunWorkerCompleted);
                backgroundWorker.RunWorkerAsync();
            }
        }

        private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
        }

        private void PicValidateData_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
        }

        private void picValidateXML_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(picValidateJson, "Validate XML File With XML Validator [F7]");
        }

        /// <summary>
        /// Acts only when the user advances forward past the last cell. AddRows inserts one row at
        /// NonEmptyRowCount, directly below the last filled row, rather than appending at the end
        /// of the sheet.
        /// </summary>
        private void sprITR2SchdFSI_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1);
        }

        /// <summary>
        /// Splits a chosen "code - description" entry at the hyphen: the first piece stays in
        /// column 0 and the second goes to column 1. With "A-B-C", column 0 becomes "A" and column
        /// 1 becomes "B", so text after a second hyphen is dropped. Once column 0 holds no hyphen,
        /// later calls return at once.
        /// </summary>
        private void sprITR2SchdFSI_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
        {
            string Text = "";
            if (!sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
                return;
            Text = sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
            sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
            sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
        }

        /// <summary>
        /// Here a forward advance appends one row at the end of the sheet by raising RowCount.
        /// </summary>
        private void sprITR2SchdTR_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchdTR_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

        /// <summary>
        /// Recomputes four totals from scratch. It first zeroes the boxes, then uses their text as
        /// running accumulators over every non-empty row.
        /// </summary>
        private void sprITR2SchdTR_Change(object sender, ChangeEventArgs e)
        {
            txtTotTaxOnFSI.Text = Conversions.ToString(0);
            txtTxReliefUS90A.Text = Conversions.ToString(0);
            txtTotIncDTAAppl.Text = Conversions.ToString(0);
            txtTotIncDTANotAppl.Text = Conversions.ToString(0);
            // With no filled rows, num is -1, the loop body never runs and all four totals stay 0.
            int num = checked(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1);
            int index = 0;
            while (index <= num)
            {
                // Column 3 adds into the foreign-tax total and column 4 into the relief total,
                // whatever column 5 holds.
                txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR_Sheet1.Cells[index, 3].Value));
                txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR_Sheet1.Cells[index, 4].Value));
                // Column 5 routes the column 4 amount: "90" or "90A" adds to the DTAA-applicable
                // total, "91" to the not-applicable total, and any other code to neither. For rows
                // (100, "90") and (50, "91"), relief is 150, applicable is 100 and not applicable
                // is 50.
                if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[index, 5].Text, "90", false) == 0 | Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[index, 5].Text, "90A", false) == 0)
                    txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[index, 4].Value)));
                else if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[index, 5].Text, "91", false) == 0)
                    txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[index, 4].Value)));
                checked { ++index; }
            }
        }

        /// <summary>
        /// Same split of a chosen "code - description" entry as the FSI grid.
        /// </summary>
        private void sprITR2SchdTR_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string Text = "";
            if (!sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
                return;
            Text = sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text;
            sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
            sprITR2SchdTR_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
        }

        /// <summary>
        /// Repeats the split for the active row on key press and release, so an entry chosen by
        /// keyboard is split too. These handlers do not check which column is active.
        /// </summary>
        private void sprITR2SchdTR_KeyDown(object sender, KeyEventArgs e)
        {
            string Text = "";
            if (!sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
                return;
            Text = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
            sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
            sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
        }

        private void sprITR2SchdTR_KeyUp(object sender, KeyEventArgs e)
        {
            string Text = "";
            if (!sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
                return;
            Text = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
            sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
            sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
        }

        /// <summary>
        /// Splits only when column 0 is the active column and its text contains a hyphen.
        /// </summary>
        private void sprITR2SchdFSI_KeyDown(object sender, KeyEventArgs e)
        {
            if (!(sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0 & sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-")))
                return;
            string Text = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
            sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
            sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
        }

        private void sprITR2SchdFSI_KeyUp(object sender, KeyEventArgs e)
        {
            if (!(sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0 & sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-")))
                return;
            string Text = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
            sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
            sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
        }

        /// <summary>
        /// A forward advance past the last cell appends one row. The FAB to FAG grids below use the
        /// same handler body.
        /// </summary>
        private void sprSchITR2FAA_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprSchITR2FAA_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

        private void sprITR2SchFAB_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchFAB_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

        private void sprITR2SchFAC_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchFAC_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

        private void sprITR2SchFAD_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchFAD_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

        private void sprITR2SchFAE_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchFAE_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

        private void sprITR2SchFAF_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchFAF_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

        private void sprITR2SchFAG_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchFAG_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

        /// <summary>
        /// After any split, focus moves to column 2 of the same row so entry continues after the
        /// description column. The move happens even when no hyphen was found.
        /// </summary>
        private void sprSchITR2FAA_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string Text = "";
            if (sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                Text = sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
            }
            sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Same split and move to column 2 as the FAA grid.
        /// </summary>
        private void sprITR2SchFAB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string Text = "";
            if (sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                Text = sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAB_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Same split and move to column 2 as the FAA grid.
        /// </summary>
        private void sprITR2SchFAC_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string Text = "";
            if (sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                Text = sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAC_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2);
        }
    }
}
