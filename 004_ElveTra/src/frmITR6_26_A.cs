/*
 * Loads the current assessee's borrowed-capital interest records for the selected assessment year
 * from HPIntBorrowCap into the sprHPInterest grid, one row per record, then runs the grid's change
 * handler so dependent values are refreshed.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        private void FillHPInterestonBorrowedcapital()
        {
            // Filling the screen from the database
            TPITRMod1.strsql = "Select * From HPIntBorrowCap WHERE " + " AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
            DataTable tbl = Connect.GetTable(TPITRMod1.strsql);
            if (tbl.Rows.Count>0)
            {
                // The checked cast throws OverflowException when the table holds more than 32768
                // rows.
                var loopTo = checked((short)(tbl.Rows.Count - 1));
                for (short i = 0; i <= loopTo; i++)
                {
                    // The grid gains one row only when the record index reaches its current row
                    // count.
                    if (i >= sprHPInterest_Sheet1.RowCount)
                        sprHPInterest_Sheet1.RowCount += 1;
                    sprHPInterest_Sheet1.Cells[i, 0].Text = tbl.Rows[i]["HPNo"].ToString();
                    sprHPInterest_Sheet1.Cells[i, 1].Text = tbl.Rows[i]["InterestFrom"].ToString();
                    sprHPInterest_Sheet1.Cells[i, 2].Text = tbl.Rows[i]["BankName"].ToString();
                    sprHPInterest_Sheet1.Cells[i, 3].Text = tbl.Rows[i]["LoanACNo"].ToString();
                    // An unparsable sanction date leaves that cell's existing text unchanged.
                    if (Information.IsDate(tbl.Rows[i]["LoanSanctionDate"].ToString()))
                        sprHPInterest_Sheet1.Cells[i, 4].Text = tbl.Rows[i]["LoanSanctionDate"].ToString();
                    // Val reads only the leading number, so "12,500" becomes 12 and empty text
                    // becomes 0.
                    sprHPInterest_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["LoanTotAmt"].ToString()));
                    sprHPInterest_Sheet1.Cells[i, 6].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["LoanOutStandingAmt"].ToString()));
                    sprHPInterest_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(tbl.Rows[i]["IntAmt"].ToString()));
                }
            }
            // Runs even when no records were found, with null sender and arguments.
            sprHPInterest_Change(null, null);
        }
    }
}
