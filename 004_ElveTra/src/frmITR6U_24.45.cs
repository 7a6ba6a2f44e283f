/*
 * Loads an assessee's saved deduction schedules for the current assessment year from three
 * database tables into three spreadsheet grids on the form. Each query filters by the module-level
 * assessee number and year, with the year escaped before being placed in a SQL literal. Rows are
 * copied cell by cell as text, and each grid grows whenever filling reaches its last row.
 * Afterwards the change handlers for two of the grids are run to refresh their dependent values.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Microsoft.Office.Interop.Word;
using FarPoint.Win.Spread;
using mshtml;
using SHDocVw;
using ElveTra;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using BriteRex.API21;
using System.Drawing.Imaging;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Prepares a value for a single-quoted MySQL string literal by doubling backslashes and
        /// single quotes, e.g. a'b\c becomes a''b\\c; null is returned unchanged.
        /// </summary>
        private static string SqlText(string value)
        {
            return value == null ? null : value.Replace("\\", "\\\\").Replace("'", "''");
        }

        private void FillDeduction_80GGC_80IAC_80LA()
        {
            System.Data.DataTable dt = new System.Data.DataTable();
            TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            dt = new System.Data.DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);

            int Loopto = checked(dt.Rows.Count - 1);
            // The counter i is not declared in this method, so this loop overwrites whatever value
            // it held elsewhere in the class.
            for (i = 0; i <= Loopto; i++)
            {
                // Adds a row once the index reaches the current last row, which keeps one spare
                // row below the data. For example, a one-row grid grows to 2 at i=0 and to 3 at
                // i=1.
                if (i >= spr80GGC_Sheet1.RowCount - 1)
                    spr80GGC_Sheet1.RowCount = checked(spr80GGC_Sheet1.RowCount + 1);
                spr80GGC_Sheet1.Cells[i, 0].Text = dt.Rows[i]["ContributionDate"].ToString();
                spr80GGC_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CashContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 2].Text = dt.Rows[i]["OthContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 3].Text = dt.Rows[i]["Totalcontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 4].Text = dt.Rows[i]["Eligiblecontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 5].Text = dt.Rows[i]["TransactionRefr"].ToString();
                spr80GGC_Sheet1.Cells[i, 6].Text = dt.Rows[i]["IFSCCode"].ToString();
            }
            // Invokes the grid's change handler directly with null sender and arguments, so that
            // handler must work without event data.
            spr80GGC_Change(null, null);

            TPITRMod1.strsql = "select * from Details80IAC where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + SqlText(TPITRMod1.strAY) + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            // An empty result leaves the grid untouched, including any rows already present.
            if (dt.Rows.Count > 0)
            {
                // The checked cast to short throws OverflowException if the table has more than
                // 32768 rows.
                short Loopto1 = checked((short)(dt.Rows.Count - 1));
                for (short j = 0; j <= Loopto1; j = checked((short)unchecked(j + 1)))
                {
                    if (j >= sprSch80IAC_Sheet1.RowCount - 1)
                        sprSch80IAC_Sheet1.RowCount = checked(sprSch80IAC_Sheet1.RowCount + 1);
                    sprSch80IAC_Sheet1.Cells[j, 0].Text = dt.Rows[j]["DateIncorporation"].ToString();
                    sprSch80IAC_Sheet1.Cells[j, 1].Text = dt.Rows[j]["NatureofBuss"].ToString();
                    sprSch80IAC_Sheet1.Cells[j, 2].Text = dt.Rows[j]["CertificateNo"].ToString();
                    sprSch80IAC_Sheet1.Cells[j, 3].Text = dt.Rows[j]["FirstAY"].ToString();
                    sprSch80IAC_Sheet1.Cells[j, 4].Text = dt.Rows[j]["DeductionAmt"].ToString();
                }
            }

            TPITRMod1.strsql = "select * from Details80LA where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + SqlText(TPITRMod1.strAY) + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                short Loopto1 = checked((short)(dt.Rows.Count - 1));
                for (short j = 0; j <= Loopto1; j = checked((short)unchecked(j + 1)))
                {
                    if (j >= sprsch80LA_Sheet1.RowCount - 1)
                        sprsch80LA_Sheet1.RowCount = checked(sprsch80LA_Sheet1.RowCount + 1);
                    sprsch80LA_Sheet1.Cells[j, 0].Text = dt.Rows[j]["SubSecDedClmd"].ToString();
                    sprsch80LA_Sheet1.Cells[j, 1].Text = dt.Rows[j]["Typeofentity"].ToString();
                    sprsch80LA_Sheet1.Cells[j, 2].Text = dt.Rows[j]["TypeofIncome"].ToString();
                    sprsch80LA_Sheet1.Cells[j, 3].Text = dt.Rows[j]["AuthoReigistration"].ToString();
                    sprsch80LA_Sheet1.Cells[j, 4].Text = dt.Rows[j]["DateofRegist"].ToString();
                    sprsch80LA_Sheet1.Cells[j, 5].Text = dt.Rows[j]["RegistrationNo"].ToString();
                    sprsch80LA_Sheet1.Cells[j, 6].Text = dt.Rows[j]["FirstAY"].ToString();
                    sprsch80LA_Sheet1.Cells[j, 7].Text = dt.Rows[j]["DeductionAmt"].ToString();
                }
            }
            // Only the 80GGC and 80LA grids get a change-handler call after loading; the 80IAC
            // grid gets none.
            sprsch80LA_Change(null, null);
            dt.Dispose();
        }
    }
}
