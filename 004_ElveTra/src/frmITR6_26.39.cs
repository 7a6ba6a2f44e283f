/*
 * Fills four grids on the form with the deduction rows stored for the current assessee and
 * assessment year. The method runs four queries in turn. Each query is built from
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY, read through Connect.GetTable, and copied into its
 * sheet cell by cell, with sheet rows added as needed. After the 80GGC, 80GGB and 80LA sheets are
 * filled, the method calls that sheet's change handler directly. The shared TPITRMod1.strsql is
 * overwritten before each query, so afterwards it holds the 80LA query. A small helper escapes the
 * year text before it is placed inside quotes.
 */
namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        #region "form1"
        /// <summary>
        /// Doubles each backslash and each single quote so the value can sit between single quotes
        /// in SQL text. For example, O'B\x becomes O''B\\x. A null value comes back as null.
        /// </summary>
        private static string EscapeSqlLiteral(string value)
        {
            if (value == null)
                return null;
            return value.Replace("\\", "\\\\").Replace("'", "''");
        }

        private void FillDeduction_80GGC_80IAC_80LA()
        {
            System.Data.DataTable dt = new System.Data.DataTable();

            TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "'";
            dt = new System.Data.DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            

            // The index i is a member of the form, not a local. When i reaches the sheet's last
            // row index, one row is appended. So a sheet of 1 row grows to 2 at i = 0, and row 0
            // is written while row 1 stays empty below it.
            for (i = 0; i <= dt.Rows.Count - 1; i++)
            {
                if (i >= spr80GGC_Sheet1.RowCount - 1)
                {
                    spr80GGC_Sheet1.RowCount = spr80GGC_Sheet1.RowCount + 1;
                }
                spr80GGC_Sheet1.Cells[i, 0].Text = dt.Rows[i]["ContributionDate"].ToString();
                spr80GGC_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CashContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 2].Text = dt.Rows[i]["OthContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 3].Text = dt.Rows[i]["Totalcontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 4].Text = dt.Rows[i]["Eligiblecontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 5].Text = dt.Rows[i]["TransactionRefr"].ToString();
                spr80GGC_Sheet1.Cells[i, 6].Text = dt.Rows[i]["IFSCCode"].ToString();
            }

            // Runs the 80GGC sheet's change handler once, after every row is written. It passes
            // null sender and event arguments because it is called directly rather than raised by
            // the grid.
            spr80GGC_Change(null, null);

            TPITRMod1.strsql = "select * from Contribution80GGB where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "'";
            dt = new System.Data.DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);

            // Copies the same seven columns as the 80GGC block, into the 80GGB sheet, starting i
            // again from zero.
            for (i = 0; i <= dt.Rows.Count - 1; i++)
            {
                if (i >= spr80GGB_Sheet1.RowCount - 1)
                {
                    spr80GGB_Sheet1.RowCount = spr80GGB_Sheet1.RowCount + 1;
                }
                spr80GGB_Sheet1.Cells[i, 0].Text = dt.Rows[i]["ContributionDate"].ToString();
                spr80GGB_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CashContribution"].ToString();
                spr80GGB_Sheet1.Cells[i, 2].Text = dt.Rows[i]["OthContribution"].ToString();
                spr80GGB_Sheet1.Cells[i, 3].Text = dt.Rows[i]["Totalcontribution"].ToString();
                spr80GGB_Sheet1.Cells[i, 4].Text = dt.Rows[i]["Eligiblecontribution"].ToString();
                spr80GGB_Sheet1.Cells[i, 5].Text = dt.Rows[i]["TransactionRefr"].ToString();
                spr80GGB_Sheet1.Cells[i, 6].Text = dt.Rows[i]["IFSCCode"].ToString();
            }

            spr80GGB_Change(null, null);


            // This query puts the assessee number inside quotes, unlike the two contribution
            // queries above.
            TPITRMod1.strsql = "select * from Details80IAC where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            // An empty result skips the loop and leaves the 80IAC sheet as it was.
            if (dt.Rows.Count > 0)
            {
                for (short row = 0, loopTo = (short)(dt.Rows.Count - 1); row <= loopTo; row++)
                {
                    if (row >= sprSch80IAC_Sheet1.RowCount - 1)
                        sprSch80IAC_Sheet1.RowCount = sprSch80IAC_Sheet1.RowCount + 1;
                    sprSch80IAC_Sheet1.Cells[row, 0].Text = dt.Rows[row]["DateIncorporation"].ToString();
                    sprSch80IAC_Sheet1.Cells[row, 1].Text = dt.Rows[row]["NatureofBuss"].ToString();
                    sprSch80IAC_Sheet1.Cells[row, 2].Text = dt.Rows[row]["CertificateNo"].ToString();
                    sprSch80IAC_Sheet1.Cells[row, 3].Text = dt.Rows[row]["FirstAY"].ToString();
                    sprSch80IAC_Sheet1.Cells[row, 4].Text = dt.Rows[row]["DeductionAmt"].ToString();
                }
            }

            // Follows the same pattern as 80IAC with eight columns. Only the 80LA block is
            // followed by a change handler call; the 80IAC block is not.
            TPITRMod1.strsql = "select * from Details80LA where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                for (short row = 0, loopTo1 = (short)(dt.Rows.Count - 1); row <= loopTo1; row++)
                {
                    if (row >= sprsch80LA_Sheet1.RowCount - 1)
                        sprsch80LA_Sheet1.RowCount = sprsch80LA_Sheet1.RowCount + 1;
                    sprsch80LA_Sheet1.Cells[row, 0].Text = dt.Rows[row]["SubSecDedClmd"].ToString();
                    sprsch80LA_Sheet1.Cells[row, 1].Text = dt.Rows[row]["Typeofentity"].ToString();
                    sprsch80LA_Sheet1.Cells[row, 2].Text = dt.Rows[row]["TypeofIncome"].ToString();
                    sprsch80LA_Sheet1.Cells[row, 3].Text = dt.Rows[row]["AuthoReigistration"].ToString();
                    sprsch80LA_Sheet1.Cells[row, 4].Text = dt.Rows[row]["DateofRegist"].ToString();
                    sprsch80LA_Sheet1.Cells[row, 5].Text = dt.Rows[row]["RegistrationNo"].ToString();
                    sprsch80LA_Sheet1.Cells[row, 6].Text = dt.Rows[row]["FirstAY"].ToString();
                    sprsch80LA_Sheet1.Cells[row, 7].Text = dt.Rows[row]["DeductionAmt"].ToString();
                }
            }

            sprsch80LA_Change(null, null);

            // Disposes the table now held in dt, which is the 80LA result.
            dt.Dispose();
        }
        #endregion
    }
}
