/*
 * Event handlers and helpers for an ITR-2 entry form built on FarPoint Spread sheets, covering
 * where return data is loaded from, JSON generation and import, validation-list navigation and
 * printing. Choosing a return type builds the saved-file paths from the data folder, assessee
 * number and assessment year. It then either imports a matching saved JSON file or offers to
 * refill the form from computation. The fill, import and type-change paths each call ClearForm
 * before loading, and lblFillFrom shows where the current data came from. Generating JSON first
 * passes a revision-count gate and a license check, writes the file, and then gathers non-blocking
 * warnings from cells and the database into one message.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using ElveTra;
using ElveTra.My;

namespace ElveTra;

public partial class frmITR2_25 : Form
{
    /// <summary>
    /// Writes one message into column 0 of the validation sheet. The sheet grows by at most one row
    /// per call, so IntRowNum may be at most the current RowCount; callers therefore have to write
    /// rows in order.
    /// </summary>
    private void WriteErrorFile(int IntRowNum, string strText)
    {
        // Row index equal to RowCount means the next free row, so the sheet is extended by exactly
        // one row before the write.
        if (IntRowNum >= sprValidation_Sheet1.RowCount)
        {
            SheetView sprValidation_Sheet = sprValidation_Sheet1;
            SheetView sheetView = sprValidation_Sheet;
            sprValidation_Sheet.RowCount = checked(sheetView.RowCount + 1);
        }
        sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
    }

    /// <summary>
    /// Jumps from a clicked validation row to the offending field: column 0's Tag holds the tab to
    /// select and column 1's Tag holds the name of the control to focus.
    /// </summary>
    private void sprValidation_CellClick(object sender, CellClickEventArgs e)
    {
        // Only rows whose column 1 Tag is non-empty are navigable; under VB comparison rules a
        // null Tag compares equal to "" and is ignored as well.
        if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", TextCompare: false))
        {
            TabControl tabControl1 = TabControl1;
            string methodName = "SelectTab";
            Cell obj = sprValidation_Sheet1.Cells[e.Row, 0];
            object[] arguments = new object[1] { obj.Tag };
            object[] array = arguments;
            bool[] copyBack = new bool[1] { true };
            bool[] array2 = copyBack;
            // SelectTab is called late-bound so the Tag object can be passed as it is, whatever
            // its runtime type; copyBack lets the call write a ByRef value back into the cell's
            // Tag.
            NewLateBinding.LateCall(tabControl1, null, methodName, arguments, null, null, copyBack, true);
            if (array2[0])
            {
                obj.Tag = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(array[0]));
            }
            // Searches all nested child controls by name and focuses the first match; if no
            // control has that name, focus is left unchanged.
            Control[] array3 = Controls.Find(Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag), true);
            if (array3.Length > 0)
            {
                array3[0].Focus();
            }
            // The same column 0 Tag is converted to a short here, so it must hold a numeric tab
            // value for this conversion to succeed.
            SetSpreadWidth(Conversions.ToShort(sprValidation_Sheet1.Cells[e.Row, 0].Tag));
        }
    }

    /// <summary>
    /// Event handlers are attached and working tables and the two deemed-LTCG accumulators are
    /// reset before InitializeComponent creates the designer controls.
    /// </summary>
    public frmITR2_25()
    {
        base.FormClosing += frmITR2_FormClosing;
        base.KeyDown += frmITR2_KeyDown;
        base.Load += frmITR2_Load;
        intM = 0;
        dtTaxDetails = new DataTable();
        dtAssesseeInfo = new DataTable();
        dtSal_89A = new DataTable();
        dtLTCG_Improve = new DataTable();
        dtESOP = new DataTable();
        dblDeemedSecLTCGYesBE = 0.0;
        dblDeemedSecLTCGNoAE = 0.0;
        InitializeComponent();
    }
    /// <summary>
    /// When the user tabs past the last cell, this inserts one row right after the last non-empty
    /// row so entry can continue. The next five handlers do the same for their own sheets.
    /// </summary>
    private void sprITR2SchdTR_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprITR2SchdTR_Sheet1.AddRows(sprITR2SchdTR_Sheet1.NonEmptyRowCount, 1);
        }
    }

    private void sprTCS_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprTCS_Sheet1.AddRows(sprTCS_Sheet1.NonEmptyRowCount, 1);
        }
    }

    private void sprSchITR2FAA_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprSchITR2FAA_Sheet1.AddRows(sprSchITR2FAA_Sheet1.NonEmptyRowCount, 1);
        }
    }

    private void sprITR2SchFAB_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprITR2SchFAB_Sheet1.AddRows(sprITR2SchFAB_Sheet1.NonEmptyRowCount, 1);
        }
    }

    private void sprITR2SchFAC_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprITR2SchFAC_Sheet1.AddRows(sprITR2SchFAC_Sheet1.NonEmptyRowCount, 1);
        }
    }

    private void sprITR2SchFAD_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprITR2SchFAD_Sheet1.AddRows(sprITR2SchFAD_Sheet1.NonEmptyRowCount, 1);
        }
    }

    private void sprITR2SchFAE_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprITR2SchFAE_Sheet1.AddRows(sprITR2SchFAE_Sheet1.NonEmptyRowCount, 1);
        }
    }

    private void sprITR2SchFAF_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprITR2SchFAF_Sheet1.AddRows(sprITR2SchFAF_Sheet1.NonEmptyRowCount, 1);
        }
    }

    /// <summary>
    /// Unlike the handlers above, this one appends at the end by raising RowCount by one, not by
    /// inserting after the last non-empty row.
    /// </summary>
    private void sprOSOther_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            SheetView sprOSOther_Sheet = sprOSOther_Sheet1;
            SheetView sheetView = sprOSOther_Sheet;
            sprOSOther_Sheet.RowCount = checked(sheetView.RowCount + 1);
        }
    }

    private void sprTDS26QB_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            SheetView sprTDS26QB_Sheet = sprTDS26QB_Sheet1;
            SheetView sheetView = sprTDS26QB_Sheet;
            sprTDS26QB_Sheet.RowCount = checked(sheetView.RowCount + 1);
        }
    }

    /// <summary>
    /// Recomputes the seller TDS total from column 9 of every row from 0 through
    /// NonEmptyRowCount-1, using the textbox itself as the running sum.
    /// </summary>
    private void sprTDS26QB_Change(object sender, ChangeEventArgs e)
    {
        // Resetting to 0 first means an empty sheet (NonEmptyRowCount 0, loop bound -1) leaves the
        // total at 0.
        txtSellerTDS.Text = Conversions.ToString(0);
        int num = checked(sprTDS26QB_Sheet1.NonEmptyRowCount - 1);
        int num2 = 0;
        while (true)
        {
            int num3 = num2;
            int num4 = num;
            if (num3 > num4)
            {
                break;
            }
            // Each pass parses the current text with Val and adds the cell value. For example,
            // column 9 values 1000 and 250 produce "1000" and then "1250".
            txtSellerTDS.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSellerTDS.Text), RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[num2, 9].Value)));
            num2 = checked(num2 + 1);
        }
    }

    [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
    private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
    {
        streReturnFile = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
        streReturnFileRevised = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
        streReturnFileIntimation = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
        streReturnFileDefective = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
        // While the form is still loading, only the paths are refreshed; no data is reloaded and
        // no prompt is shown.
        if (blnLoadFormITR)
        {
            return;
        }
        if (Operators.CompareString(cboReturnType.Text, "Revised", TextCompare: false) == 0)
        {
            // Dir returns an empty string when the file is absent. When the revised file exists,
            // FillITRDetails("") runs first and the JSON import then overlays the saved values.
            if (Operators.CompareString(Microsoft.VisualBasic.FileSystem.Dir(streReturnFileRevised), "", TextCompare: false) != 0)
            {
                FillITRDetails("");
                ImportFromJson(streReturnFileRevised);
                lblFillFrom.Text = "Fill from Saved Data";
                lblFillFrom.ForeColor = Color.Red;
            }
            else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
            {
                ClearForm();
                PicFillFrmComputation_Click(null, null);
            }
            else
            {
                lblFillFrom.Text = "Fill from Original Data";
                lblFillFrom.ForeColor = Color.Blue;
            }
            // The return code, acknowledgement number and date are set after any fill or import,
            // so they override whatever the load put there.
            cboReturnCode.Text = "17-Revised Return-139(5)";
            txtReceiptNo.Text = strAckNo;
            mskRetDate.Text = strAckDate;
        }
        else if (Operators.CompareString(cboReturnType.Text, "Rectification", TextCompare: false) == 0)
        {
            TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
            txtLastName.Focus();
            // Same saved-file, prompt or label pattern as the revised branch, but it uses the
            // I-suffixed file and does not change the return code.
            if (Operators.CompareString(Microsoft.VisualBasic.FileSystem.Dir(streReturnFileIntimation), "", TextCompare: false) != 0)
            {
                FillITRDetails("");
                ImportFromJson(streReturnFileIntimation);
                lblFillFrom.Text = "Fill from Saved Data";
                lblFillFrom.ForeColor = Color.Blue;
            }
            else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
            {
                ClearForm();
                PicFillFrmComputation_Click(null, null);
                ClearForm();
            }
            else
            {
                lblFillFrom.Text = "Fill from Original Data";
                lblFillFrom.ForeColor = Color.Blue;
            }
            txtReceiptNo.Text = strAckNo;
            mskRetDate.Text = strAckDate;
        }
        else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", TextCompare: false) == 0)
        {
            // Defective-return branch: it uses the D-suffixed file and then forces the 139(9)
            // response return code.
            if (Operators.CompareString(Microsoft.VisualBasic.FileSystem.Dir(streReturnFileDefective), "", TextCompare: false) != 0)
            {
                FillITRDetails("");
                ImportFromJson(streReturnFileDefective);
                lblFillFrom.Text = "Fill from Saved Data";
                lblFillFrom.ForeColor = Color.Red;
            }
            else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
            {
                ClearForm();
                PicFillFrmComputation_Click(null, null);
            }
            else
            {
                lblFillFrom.Text = "Fill from Original Data";
                lblFillFrom.ForeColor = Color.Blue;
            }
            cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
            txtReceiptNo.Text = strAckNo;
            mskRetDate.Text = strAckDate;
        }
        else if (Operators.CompareString(Microsoft.VisualBasic.FileSystem.Dir(streReturnFile), "", TextCompare: false) != 0)
        {
            // Any other type (the original return) clears the form and imports the un-suffixed
            // saved file; without that file, it only updates the label and loads nothing.
            ClearForm();
            ImportFromJson(streReturnFile);
            lblFillFrom.Text = "Fill from Saved Data";
            lblFillFrom.ForeColor = Color.Red;
        }
        else
        {
            lblFillFrom.Text = "Fill from Computation";
            lblFillFrom.ForeColor = Color.Blue;
        }
    }

    /// <summary>
    /// Reloads the form from the database computation; it is also invoked directly with null
    /// arguments from the return-type handler.
    /// </summary>
    private void PicFillFrmComputation_Click(object sender, EventArgs e)
    {
        Cursor = Cursors.WaitCursor; 
        ClearForm();
        // Clears the 87A-recalculation flag and locks both tax-regime combos before the database
        // fill runs.
        blnRecalculate87ARebate = false;
        cboNewTaxRegime.Enabled = false;
        cboOutNewTax.Enabled = false;
        FillFromDataBase_Bank_Sal_HP_OS();
        txtReceiptNo.Text = strAckNo;
        // The acknowledgement date is copied only when it parses as a date, so an invalid value
        // never reaches the masked box.
        if (Information.IsDate(strAckDate))
        {
            mskRetDate.Text = strAckDate;
        }
        Cursor = Cursors.Default;
        lblFillFrom.Text = "Filled From Computation";
        lblFillFrom.ForeColor = Color.Blue;
    }

    /// <summary>
    /// Generates the JSON return file and afterwards reports warnings. The file is already written
    /// when the warnings appear, so the warnings never stop generation.
    /// </summary>
    private void PicGenerateJson_Click(object sender, EventArgs e)
    {
        SaveFileDialog saveFileDialog;
        double num = 0.0;
        checked
        {
            try
            {
                // Reads Revision from DatabaseVersion; a value above 10 stops generation with a
                // message before any dialog opens.
                TPITRMod1.strsql = "Select Revision from DatabaseVersion";
                if ((int)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))) > 10)
                {
                    MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Northwind Tax Solutions - 0000-0000000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    return;
                }

                // A failed license check for the chosen return code ends the method silently here;
                // any message comes from CheckFreeLicense.
                if (!Connect.CheckFreeLicense(cboReturnCode.Text))
                {
                    return;
                }
                blnSaveReturn = false;
                saveFileDialog = new SaveFileDialog();
                // The saved XMLFolder option becomes the starting folder only if the option row
                // exists and the directory is present on disk.
                if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0 && Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                {
                    saveFileDialog.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
                }
                saveFileDialog.Filter = "JSon files (*.json)|*.json|All files (*.*)|*.*";
                saveFileDialog.FilterIndex = 0;
                // Suggested file name depends on the mode. With chkERI checked and AY "2025-26",
                // it becomes PAN_ITR-2_2025_N_0001. Otherwise it is name_PAN followed by 2R, 2T,
                // 2C or 2 for return-type indexes 1, 2, 3 or any other, then the first four
                // characters of AY.
                if (chkERI.Checked)
                {
                    saveFileDialog.FileName = txtPAN.Text + "_ITR-2_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001";
                }
                else if (cboReturnType.SelectedIndex == 1)
                {
                    // Indexing Rows[0] requires assessee info to be loaded; on an empty table the
                    // exception goes to the catch block below.
                    saveFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "2R" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else if (cboReturnType.SelectedIndex == 2)
                {
                    saveFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "2T" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else if (cboReturnType.SelectedIndex == 3)
                {
                    saveFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "2C" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else
                {
                    saveFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "2" + Strings.Left(TPITRMod1.strAY, 4);
                }
                if (saveFileDialog.ShowDialog() == DialogResult.Cancel)
                {
                    return;
                }
                TPITRMod1.strITRFile = saveFileDialog.FileName;
                // Any existing file at the chosen path is deleted first so GenerateJson starts
                // from an empty target.
                if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(TPITRMod1.strITRFile))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(TPITRMod1.strITRFile);
                }
                GenerateJson(saveFileDialog.FileName);
                CheckJsonFileForValidation(1);
                string text = "";
                // Adds column 1 of every non-empty Schedule AL row into num. In this checked
                // block, a row count above 32767 makes the short cast throw, and the catch below
                // handles it.
                short num2 = (short)(sprSchAL17_Sheet1.NonEmptyRowCount - 1);
                short num3 = 0;
                while (true)
                {
                    short num4 = num3;
                    short num5 = num2;
                    if (num4 > num5)
                    {
                        break;
                    }
                    num += Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAL17_Sheet1.Cells[num3, 1].Value));
                    num3 = (short)unchecked(num3 + 1);
                }
                // Warns only when both the Schedule AL textbox and the AL sheet total are zero, no
                // immovable-asset rows exist, and total income exceeds 10,000,000.
                if (!(Conversion.Val(txtScheduleAL.Text) != 0.0 || num != 0.0) && sprImmovableAsset_Sheet1.NonEmptyRowCount == 0 && Conversion.Val(txtBalanceTotalIncome.Text) > 1E+07)
                {
                    text = "#. Total Income is greater than 1 cr, but Schedule AL is not Fill.\r\n";
                }
                // For an original return with no receipt number, this warns when the interest
                // verification date and the filing date fall in different months.
                if (Information.IsDate(strVerDate) & cboReturnType.Text.StartsWith("O") && Operators.CompareString(txtReceiptNo.Text.Trim(), "", TextCompare: false) == 0 && Information.IsDate(mskFormDate.Text) && Operators.CompareString(Strings.Format(Conversions.ToDate(strVerDate), "MM"), Strings.Format(Conversions.ToDate(mskFormDate.Text), "MM"), TextCompare: false) != 0)
                {
                    text = text + "#. Interest Calculated upto '" + strVerDate + "' and Return file on " + mskFormDate.Text + "\r\n";
                }
                // The 234F warning threshold on gross total income depends on the regime: 300,000
                // under the new regime and 250,000 otherwise. Both checks apply only to original
                // returns whose code starts with "12-".
                if (blnNewTaxRegime)
                {
                    if (Operators.CompareString(cboReturnType.Text, "Original", TextCompare: false) == 0 & cboReturnCode.Text.StartsWith("12-") && Conversion.Val(txtGrossTotalIncome.Text) > 300000.0 && Conversion.Val(txtInt234F.Text) == 0.0)
                    {
                        text += "#. Return Filed after due date and Fee u/s 234F is not paid.\r\n";
                    }
                }
                else if (Operators.CompareString(cboReturnType.Text, "Original", TextCompare: false) == 0 & cboReturnCode.Text.StartsWith("12-") && Conversion.Val(txtGrossTotalIncome.Text) > 250000.0 && Conversion.Val(txtInt234F.Text) == 0.0)
                {
                    text += "#. Return Filed after due date and Fee u/s 234F is not paid.\r\n";
                }
                // For each bank row marked "Yes" in column 3, this looks for the same account
                // number under another assessee and names that assessee in a warning.
                short num6 = (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1);
                short num7 = 0;
                while (true)
                {
                    short num8 = num7;
                    short num9 = num6;
                    if (num8 > num9)
                    {
                        break;
                    }
                    if (Operators.CompareString(sprSchBA_Sheet1.Cells[num7, 3].Text, "Yes", TextCompare: false) == 0)
                    {
                        // The account number is passed through MySqlHelper.EscapeString before
                        // being concatenated into the query text.
                        TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + MySqlHelper.EscapeString(Strings.Trim(sprSchBA_Sheet1.Cells[num7, 2].Text)) + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo.ToString() + ")";
                        string text2 = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                        if (Operators.CompareString(text2.ToString(), "", TextCompare: false) != 0)
                        {
                            text = text + "#. Bank A/C entered for Refund Details is also assign to Assessee.'" + text2.ToString() + "' please check.";
                        }
                    }
                    num7 = (short)unchecked(num7 + 1);
                }
                // The capital-gains checks read fixed cell positions: a positive amount in the
                // later row with zero in the earlier row of the same block gives a warning.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[7, 4].Value)) > 0.0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[1, 4].Value)) == 0.0)
                {
                    text += "#. In Schedule CG (STCG) SrNo 2, Full Value of Consideration  is zero but Cost of acquisition are entered.";
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[16, 4].Value)) > 0.0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[11, 4].Value)) == 0.0)
                {
                    text += "#.In Schedule CG (STCG) SrNo 3, Full Value of Consideration  is zero but Cost of acquisition are entered.";
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[10, 4].Value)) > 0.0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[4, 4].Value)) == 0.0)
                {
                    text += "#.In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered.";
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[6, 4].Value)) > 0.0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[1, 4].Value)) == 0.0)
                {
                    text += "#.In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered.";
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[16, 4].Value)) > 0.0 && Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[11, 4].Value)) == 0.0)
                {
                    text += "#.In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered.";
                }
                // Warns when the income chargeable under salary from Schedule TDS1 is positive and
                // larger than the gross salary total.
                if (Conversion.Val(txtTotalGrossSalary.Text) < Conversion.Val(txtIncChargableSal.Text) && Conversion.Val(txtIncChargableSal.Text) > 0.0)
                {
                    text = text + "Amount of salary disclosed in Schedule S(Salary Details) (" + txtTotalGrossSalary.Text + ") is less than Salary reported in Schedule TDS1. (" + Conversion.Val(txtIncChargableSal.Text) + ") . Note : If you have imported TDS from 26AS then in 26AS it is the Amount Paid and Not the Income Chargeable under head salary for this user are requested to give Income Chargeable under the head Salary as per Form 16 received from employer in Schedule TDS1 - TDS On Salary (Form 16 Details).";
                }

                // Return codes starting with "12" combined with the old regime ("No" for new
                // regime) give a warning.
                if (cboReturnCode.Text.StartsWith("12") && Operators.CompareString(cboNewTaxRegime.Text, "No", TextCompare: false) == 0)
                {
                    text += "#.Old Tax Regime not applicable if Return filing after due date.";
                }
                // All warnings are gathered into one message, which is shown only if at least one
                // check fired.
                if (Operators.CompareString(text, "", TextCompare: false) != 0)
                {
                    TPITRMod1.ShowErrorMessage(text);
                }
            }
            catch (Exception ex)
            {
                // Errors are logged and reported with a location tag and then cleared; nothing is
                // rethrown to the caller.
                ProjectData.SetProjectError(ex);
                string esLoc = "frmITR2 - PicGenerateXML_Click";
                ClsError.LogError(ref esLoc);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }
    }

    /// <summary>
    /// Loads a user-picked JSON file; the form is cleared only after the dialog is confirmed, so
    /// cancelling leaves the current data in place.
    /// </summary>
    private void PicImportXML_Click(object sender, EventArgs e)
    {
        try
        {
            OpenFileDialog openFileDialog = new OpenFileDialog();
            openFileDialog.DefaultExt = ".Json";
            openFileDialog.Filter = "Json File (*.Json)|*.Json";
            if (openFileDialog.ShowDialog() == DialogResult.Cancel)
            {
                return;
            }
            ClearForm();
            ImportFromJson(openFileDialog.FileName);
            lblFillFrom.Text = "Filled From Json File";
            lblFillFrom.ForeColor = Color.Blue;
        }
        catch (Exception ex)
        {
            ProjectData.SetProjectError(ex);
            string esLoc = "frmITR3 - PicImportXML_Click";
            ClsError.LogError(ref esLoc);
            ClsError.ReportErrors();
            ProjectData.ClearProjectError();
        }
    }

    /// <summary>
    /// Converts n to a Roman numeral in upper case (bytCase 1) or lower case. It handles units,
    /// tens and hundreds digit by digit and uses repeated M for thousands. Zero returns "0", and
    /// negatives get a leading "-".
    /// </summary>
    private string FormatRoman(int n, byte bytCase)
    {
        string result;
        checked
        {
            if (n == 0)
            {
                result = "0";
            }
            else
            {
                string text;
                // Letters are ordered ones, fives and tens for each place: I V X, then X L C, then
                // C D M. num2 points at the ones letter of the current place.
                if (bytCase == 1)
                {
                    text = "IVXLCDM";
                }
                else
                {
                    text = "ivxlcdm";
                }
                string text2 = text;
                int num = Math.Abs(n);
                string text3 = "";
                int num2 = 1;
                // Three passes with num2 = 1, 3, 5. Tracing 1994: digit 4 gives "IV", then 9 gives
                // "XCIV", then 9 gives "CMXCIV", leaving num = 1 for thousands.
                do
                {
                    int num3 = num % 10;
                    num /= 10;
                    switch (num3)
                    {
                        case 0:
                        case 1:
                        case 2:
                        case 3:
                            // Digits 0 to 3 repeat the ones letter that many times in front of the
                            // existing text; 0 adds nothing.
                            text3 = text3.PadLeft(num3 + Strings.Len(text3), Conversions.ToChar(Strings.Mid(text2, num2, 1)));
                            break;
                        case 4:
                            // Digit 4 takes the ones and fives letters as one pair, for example
                            // "IV" or "XL".
                            text3 = Strings.Mid(text2, num2, 2) + text3;
                            break;
                        case 5:
                        case 6:
                        case 7:
                        case 8:
                            // Digits 5 to 8 prefix the fives letter and then repeat the ones
                            // letter digit-5 times, so 7 in the units place gives "VII".
                            text3 = Strings.Mid(text2, num2 + 1, 1) + text3.PadLeft(num3 - 5 + Strings.Len(text3), Conversions.ToChar(Strings.Mid(text2, num2, 1)));
                            break;
                        case 9:
                            // Digit 9 pairs the ones letter with the next place's ones letter, for
                            // example "IX" or "CM".
                            text3 = Strings.Mid(text2, num2, 1) + Strings.Mid(text2, num2 + 2, 1) + text3;
                            break;
                    }
                    num2 += 2;
                }
                while (num2 <= 5);
                // Whatever remains in num after three places is the thousands count, written as
                // that many M characters; 1994 becomes "M" + "CMXCIV".
                text3 = text3.PadLeft(num + Strings.Len(text3), 'M');
                if (n < 0)
                {
                    text3 = "-" + text3;
                }
                result = text3;
            }
        }
        return result;
    }

    /// <summary>
    /// Printing needs a PAN; without one the user is prompted and no document is produced.
    /// </summary>
    private void PicPrint_Click(object sender, EventArgs e)
    {
        if (Operators.CompareString(txtPAN.Text, "", TextCompare: false) == 0)
        {
            Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
            return;
        }
        // A wait cursor is shown while ITR_V_Word builds the document and reset when it returns.
        Cursor = Cursors.WaitCursor;
        ITR_V_Word();
        Cursor = Cursors.Default;
    }
}
