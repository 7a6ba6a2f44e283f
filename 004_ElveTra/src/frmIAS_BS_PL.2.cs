/*
 * Edits one assessee's balance sheet and profit-and-loss figures for one financial year in
 * spreadsheet grids and stores them in FinIASBS, FinIASPL and FinAmountDetails, filtered by the
 * assessee number and year held in TPITRMod1. Clicking a button cell in the liability, asset or
 * P&L grid opens the shared detail panel grbBSDetail. The handler first records in form fields the
 * source sheet, row, target column and account type, then loads the detail lines whose header is
 * that cell's tag. Saving the panel rewrites those lines and writes their total back into the
 * source sheet. Every save deletes the matching rows, fetches the now-empty table by the same
 * filter, adds new rows, then passes the same select text and table to Connect.UpdateDataSet.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmIAS_BS_PL : System.Windows.Forms.Form
    {
        /// <summary>
        /// LoadBS and LoadPL are defined elsewhere in this class; they fill the grids when the form
        /// opens.
        /// </summary>
        private void frmIAS_BS_PL_Load(object sender, System.EventArgs e)
        {

            LoadBS();
            LoadPL();
        }

        private void btnSaveBS_Click(object sender, System.EventArgs e)
        {
            // Existing rows for this assessee and year are deleted first, so a save replaces the
            // whole balance sheet instead of merging with it.
            TPITRMod1.strsql = "Delete from FinIASBS where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and FY='" + TPITRMod1.strFY.ToString() + "'";
            Connect.RunSql(TPITRMod1.strsql);

            // Because this runs after the delete, the fetched table is empty and only supplies the
            // schema for new rows; UpdateDataSet is later given this same text.
            TPITRMod1.strsql = "Select * from FinIASBS where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and FY='" + TPITRMod1.strFY.ToString() + "' ";
            DataRow row = default(DataRow);
            DataTable rs = null;
            rs = Connect.GetTable(TPITRMod1.strsql);
            // Add each cell in the column to the table
            var loopTo = sprBSLiability_Sheet1.NonEmptyRowCount - 1;
            // Only rows below NonEmptyRowCount are scanned, and liability rows are added before
            // asset rows, both into the same FinIASBS table.
            for (short i = 0; i <= loopTo; i++)
            {
                // The column-5 Tag is the stored description; a row is skipped when its tag
                // compares equal to "" (under VB object comparison a null tag counts as "").
                if (Operators.ConditionalCompareObjectNotEqual(sprBSLiability_Sheet1.Cells[i, 5].Tag, "", false))
                {
                    row = rs.NewRow();
                    row["AssesseeNo"] = TPITRMod1.intAssesseeNo.ToString();
                    row["FY"] = TPITRMod1.strFY.ToString();
                    row["Description"] = sprBSLiability_Sheet1.Cells[i, 5].Tag;
                    // Conversion.Val reads the leading number, so "1500abc" gives 1500 and a blank
                    // or non-numeric cell gives 0.
                    row["Amount"] = Conversion.Val(sprBSLiability_Sheet1.Cells[i, 6].Value);
                    rs.Rows.Add(row);
                }
            }

            var loopTo1 = sprBSAsset_Sheet1.NonEmptyRowCount - 1;
            for (short i = 0; i <= loopTo1; i++)
            {
                if (Operators.ConditionalCompareObjectNotEqual(sprBSAsset_Sheet1.Cells[i, 5].Tag, "", false))
                {
                    row = rs.NewRow();
                    row["AssesseeNo"] = TPITRMod1.intAssesseeNo.ToString();
                    row["FY"] = TPITRMod1.strFY.ToString();
                    row["Description"] = sprBSAsset_Sheet1.Cells[i, 5].Tag;
                    row["Amount"] = Conversion.Val(sprBSAsset_Sheet1.Cells[i, 6].Value);
                    rs.Rows.Add(row);
                }
            }

            // All added rows go to the database in one update; the message appears once this call
            // returns.
            Connect.UpdateDataSet(TPITRMod1.strsql, rs);
            rs.Dispose();
            MessageBox.Show("Data Saved Successfully");
        }

        /// <summary>
        /// Only FinIASBS rows for the current assessee and year are removed; the grid contents are
        /// left as they are.
        /// </summary>
        private void btnDeleteBS_Click(object sender, System.EventArgs e)
        {
            TPITRMod1.strsql = "Delete from FinIASBS where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and FY='" + TPITRMod1.strFY.ToString() + "'";
            Connect.RunSql(TPITRMod1.strsql);
        }

        private void btnDeletePL_Click(object sender, System.EventArgs e)
        {
            // Only FinIASPL rows for the current assessee and year are removed; the grids are not
            // touched.
            TPITRMod1.strsql = "Delete from FinIASPL where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and FY='" + TPITRMod1.strFY.ToString() + "'";
            Connect.RunSql(TPITRMod1.strsql);
        }

        private void sprPLComp_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strRow = null;
            DataTable rs = new DataTable();
            sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, true);
            // The row and the column right of the clicked button are kept so SaveAmountDetails can
            // write the total there, e.g. a button in column 5 puts the total in column 6, the
            // Amount column read by btnSaveBS.
            intDetailRowNo = Convert.ToInt16(sprPLComp_Sheet1.ActiveRowIndex);
            intDetailColNo = Convert.ToInt16(e.Column + 1);
            strRow = Convert.ToString(sprPLComp_Sheet1.Cells[e.Row, e.Column].Tag);
            // StrComp here is an exact, case-sensitive match, so only this exact header relabels
            // the first detail column "PAN".
            if (Strings.StrComp(strRow, "Bad debts-PL Account") == 0)
            {
                sprBSDetails_Sheet1.Columns[0].Label = "PAN";
            }
            else
            {
                sprBSDetails_Sheet1.Columns[0].Label = "Description";
            }

            // These must be set before the panel is used: strDetailsAcType is stored on each saved
            // detail row and sprActiveSheet receives the total.
            strDetailsAcType = "IASPL";
            sprActiveSheet = sprPLComp_Sheet1;
            // The caption passed here is what btnSave_Click later uses to pick the IASPL branch of
            // SaveAmountDetails.
            ShowPLAccountBox("Profit and Loss Account", strRow);
            rs = new DataTable();
            sprBSDetails.SetViewportTopRow(0, 0);

            // lblHD.Text has just been set by ShowPLAccountBox, so the query needs that call to
            // come first; SqlText doubles quotes in the header.
            TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and FY='" + TPITRMod1.strFY + "' and Header='" + SqlText(lblHD.Text) + "'  and AccountType='IASPL'";
            rs = Connect.GetTable(TPITRMod1.strsql);
            if (rs.Rows.Count > 0)
            {
                for (int i = 0, loopTo = rs.Rows.Count - 1; i <= loopTo; i++)
                {
                    // The grid grows by one row whenever the loop reaches its last row, e.g. with
                    // 10 rows, i = 9 raises the count to 11, so a spare row always follows the
                    // loaded data.
                    if (i >= sprBSDetails_Sheet1.Rows.Count - 1)
                    {
                        sprBSDetails_Sheet1.Rows.Count += 1;
                    }

                    // "Discription" is the column name used throughout for FinAmountDetails.
                    sprBSDetails_Sheet1.Cells[i, 0].Text = rs.Rows[i]["Discription"].ToString();
                    sprBSDetails_Sheet1.Cells[i, 1].Value = rs.Rows[i]["Amount"].ToString();
                }

                // Called directly so txtBSTotal shows the sum of the loaded amounts; when nothing
                // is loaded the total stays blank from ShowPLAccountBox.
                sprBSDetails_Change(RuntimeHelpers.GetObjectValue(sender), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprBSDetails), 0, 0));
            }

            (sprBSDetails as Control).Focus();
            sprBSDetails_Sheet1.SetActiveCell(0, 0);
        }

        /// <summary>
        /// strTemp becomes the panel caption, which decides the save branch later; strTemp1 becomes
        /// the header used to query and store detail lines.
        /// </summary>
        private void ShowPLAccountBox(string strTemp, string strTemp1)
        {
            sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, false);
            txtBSTotal.Text = "";
            grbBSDetail.Text = strTemp;

            grbBSDetail.Show();
            grbBSDetail.BringToFront();
            grbBSDetail.Location = new Point(231, 130);
            lblHD.Text = strTemp1;
        }
        /// <summary>
        /// Unlike ShowPLAccountBox, this leaves the panel caption unchanged, so the save branch
        /// follows whatever caption was set last.
        /// </summary>
        private void ShowBalSheetAccountBox(string strTemp1)
        {
            sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, false);
            txtBSTotal.Text = "";

            grbBSDetail.Show();
            grbBSDetail.BringToFront();
            grbBSDetail.Location = new Point(231, 130);
            lblHD.Text = strTemp1;
        }
        private void sprBSDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The total is rebuilt from zero through the text box on every change, e.g. 100,
            // "250.5" and "" sum to 350.5.
            txtBSTotal.Text = Convert.ToString(0);
            var loopTo = sprBSDetails_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
                txtBSTotal.Text = Convert.ToString(Conversion.Val(txtBSTotal.Text) + Conversion.Val(sprBSDetails_Sheet1.Cells[i, 1].Text));
        }

        private void btnClose_Click(object sender, System.EventArgs e)
        {
            // Hides the panel without writing anything; edits in the detail grid are not stored.
            grbBSDetail.Visible = false;
        }

        private void btnSave_Click(object sender, System.EventArgs e)
        {
            // The panel caption, not strDetailsAcType, chooses which delete and select run.
            string tstrAccountType = grbBSDetail.Text;
            SaveAmountDetails(tstrAccountType);
            grbBSDetail.Visible = false;
            // After saving, focus moves to column 5 of the next row of the source sheet.
            sprActiveSheet.SetActiveCell(intDetailRowNo + 1, 5);
        }
        private void SaveAmountDetails(string strAccountType)
        {
            DataTable rs = new DataTable();
            // Both branches delete the lines for the current header and account type, then fetch
            // the empty table to use as a schema.
            if (Strings.StrComp(strAccountType, "Balance Sheet Account") == 0)
            {
                TPITRMod1.strsql = "Delete  from FinAmountDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and FY='" + TPITRMod1.strFY + "' and Header='" + SqlText(lblHD.Text) + "' and AccountType='IASBS'";
                Connect.RunSql(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and FY='" + TPITRMod1.strFY + "' and Header='" + SqlText(lblHD.Text) + "' and AccountType='IASBS'";
                rs = Connect.GetTable(TPITRMod1.strsql);
            }
            else if (Strings.StrComp(strAccountType, "Profit and Loss Account") == 0)
            {
                TPITRMod1.strsql = "Delete  from FinAmountDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and FY='" + TPITRMod1.strFY + "' and Header='" + SqlText(lblHD.Text) + "' and AccountType='IASPL'";
                Connect.RunSql(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and FY='" + TPITRMod1.strFY + "' and Header='" + SqlText(lblHD.Text) + "' and AccountType='IASPL'";
                rs = Connect.GetTable(TPITRMod1.strsql);
            }

            {
                DataRow row;
                var loopTo = sprBSDetails_Sheet1.NonEmptyRowCount - 1;
                // Every row below NonEmptyRowCount is saved, including rows with a blank
                // description, with AccountType taken from strDetailsAcType.
                for (int i = 0; i <= loopTo; i++)
                {
                    row = rs.NewRow();
                    row["AssesseeNo"] = TPITRMod1.intAssesseeNo.ToString();
                    row["FY"] = TPITRMod1.strFY;
                    row["Header"] = lblHD.Text;
                    row["Discription"] = sprBSDetails_Sheet1.Cells[i, 0].Text;
                    row["Amount"] = Conversion.Val(sprBSDetails_Sheet1.Cells[i, 1].Value);
                    row["AccountType"] = strDetailsAcType;
                    rs.Rows.Add(row);
                }
            }

            Connect.UpdateDataSet(TPITRMod1.strsql, rs);
            rs.Dispose();
            // The panel total goes into the cell recorded when the button was clicked, parsed with
            // Val so a blank total stores 0.
            sprActiveSheet.Cells[intDetailRowNo, intDetailColNo].Value = Conversion.Val(txtBSTotal.Text);
        }
        private void sprBSLiability_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The value in row 88, column 6 is added to the current txtTotalAssets on every
            // change; the box is not reset first, so each change adds the value again.
            txtTotalAssets.Text = Convert.ToString(Conversion.Val(txtTotalAssets.Text) + Conversion.Val(sprBSLiability_Sheet1.Cells[88, 6].Value));
        }

        /// <summary>
        /// Works like the P&amp;L handler but with the IASBS account type and the liability sheet
        /// as target; the first-column label is not set here.
        /// </summary>
        private void sprBSLiability_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strRow = null;
            DataTable rs = new DataTable();
            sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, true);
            intDetailRowNo = Convert.ToInt16(sprBSLiability_Sheet1.ActiveRowIndex);
            intDetailColNo = Convert.ToInt16(e.Column + 1);
            strRow = Convert.ToString(sprBSLiability_Sheet1.Cells[e.Row, e.Column].Tag);
            strDetailsAcType = "IASBS";
            sprActiveSheet = sprBSLiability_Sheet1;
            ShowPLAccountBox("Balance Sheet Account", strRow);
            rs = new DataTable();
            sprBSDetails.SetViewportTopRow(0, 0);

            TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and FY='" + TPITRMod1.strFY + "' and Header='" + SqlText(lblHD.Text) + "'  and AccountType='IASBS'";
            rs = Connect.GetTable(TPITRMod1.strsql);
            if (rs.Rows.Count > 0)
            {
                for (int i = 0, loopTo = rs.Rows.Count - 1; i <= loopTo; i++)
                {
                    if (i >= sprBSDetails_Sheet1.Rows.Count - 1)
                    {
                        sprBSDetails_Sheet1.Rows.Count += 1;
                    }

                    sprBSDetails_Sheet1.Cells[i, 0].Text = rs.Rows[i]["Discription"].ToString();
                    sprBSDetails_Sheet1.Cells[i, 1].Value = rs.Rows[i]["Amount"].ToString();
                }

                sprBSDetails_Change(RuntimeHelpers.GetObjectValue(sender), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprBSDetails), 0, 0));
            }

            (sprBSDetails as Control).Focus();
            sprBSDetails_Sheet1.SetActiveCell(0, 0);
        }

        /// <summary>
        /// Same flow as the liability handler, with the asset sheet as the target for the saved
        /// total.
        /// </summary>
        private void sprBSAsset_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strRow = null;
            DataTable rs = new DataTable();
            sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, true);
            intDetailRowNo = Convert.ToInt16(sprBSAsset_Sheet1.ActiveRowIndex);
            intDetailColNo = Convert.ToInt16(e.Column + 1);
            strRow = Convert.ToString(sprBSAsset_Sheet1.Cells[e.Row, e.Column].Tag);

            strDetailsAcType = "IASBS";
            sprActiveSheet = sprBSAsset_Sheet1;
            ShowPLAccountBox("Balance Sheet Account", strRow);
            rs = new DataTable();
            sprBSDetails.SetViewportTopRow(0, 0);

            TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and FY='" + TPITRMod1.strFY + "' and Header='" + SqlText(lblHD.Text) + "'  and AccountType='IASBS'";
            rs = Connect.GetTable(TPITRMod1.strsql);
            if (rs.Rows.Count > 0)
            {
                for (int i = 0, loopTo = rs.Rows.Count - 1; i <= loopTo; i++)
                {
                    if (i >= sprBSDetails_Sheet1.Rows.Count - 1)
                    {
                        sprBSDetails_Sheet1.Rows.Count += 1;
                    }

                    sprBSDetails_Sheet1.Cells[i, 0].Text = rs.Rows[i]["Discription"].ToString();
                    sprBSDetails_Sheet1.Cells[i, 1].Value = rs.Rows[i]["Amount"].ToString();
                }

                sprBSDetails_Change(RuntimeHelpers.GetObjectValue(sender), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprBSDetails), 0, 0));
            }

            (sprBSDetails as Control).Focus();
            sprBSDetails_Sheet1.SetActiveCell(0, 0);
        }

        private void sprBSAsset_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The value in row 116, column 6 is added to the current txtTotalAssets on every
            // change; the box is not reset first, so each change adds the value again.
            txtTotalAssets.Text = Convert.ToString(Conversion.Val(txtTotalAssets.Text) + Conversion.Val(sprBSAsset_Sheet1.Cells[116, 6].Value));
        }

        private static string SqlText(string value)
        {
            // Each single quote is doubled so a header can be placed inside a quoted SQL literal,
            // e.g. "Owner's" becomes "Owner''s"; null is returned unchanged.
            return value == null ? value : value.Replace("'", "''");
        }
    }
}
