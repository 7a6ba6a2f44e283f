/*
 * Loads the saved 80GGC contribution, 80IAC and 80LA deduction rows for the current assessee and
 * assessment year into three grids on the form. Each query is built as text in the shared
 * TPITRMod1.strsql, with the year passed through SqlText first, and is run through
 * Connect.GetTable. Each grid is filled row by row and grows so that a spare row stays below the
 * last loaded one. The 80GGC and 80LA change handlers then run on the loaded data.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6_25 : Form
	{

		/// <summary>
		/// Escapes a value for use inside a single-quoted SQL literal by doubling backslashes and
		/// single quotes, so a'b becomes a''b; null becomes an empty string.
		/// </summary>
		private static string SqlText(string value)
		{
			return (value ?? "").Replace("\\", "\\\\").Replace("'", "''");
		}

		private void FillDeduction_80GGC_80IAC_80LA()
		{
			DataTable dataTable = new DataTable();
			TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
			dataTable = new DataTable();
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			int lastIndex = dataTable.Rows.Count - 1;
			int lastRow = lastIndex;
			// The loop counter is the form field i, so when this method returns, i holds the
			// number of 80GGC rows read.
			this.i = 0;
			while (this.i <= lastRow)
			{
				// Adds a row when the row about to be filled is the sheet's last one: with
				// RowCount 1 and i 0 the sheet grows to 2 rows, so a blank row always trails the
				// data.
				if (this.i >= this.spr80GGC_Sheet1.RowCount - 1)
				{
					this.spr80GGC_Sheet1.RowCount++;
				}
				this.spr80GGC_Sheet1.Cells[this.i, 0].Text = dataTable.Rows[this.i]["ContributionDate"].ToString();
				this.spr80GGC_Sheet1.Cells[this.i, 1].Text = dataTable.Rows[this.i]["CashContribution"].ToString();
				this.spr80GGC_Sheet1.Cells[this.i, 2].Text = dataTable.Rows[this.i]["OthContribution"].ToString();
				this.spr80GGC_Sheet1.Cells[this.i, 3].Text = dataTable.Rows[this.i]["Totalcontribution"].ToString();
				this.spr80GGC_Sheet1.Cells[this.i, 4].Text = dataTable.Rows[this.i]["Eligiblecontribution"].ToString();
				this.spr80GGC_Sheet1.Cells[this.i, 5].Text = dataTable.Rows[this.i]["TransactionRefr"].ToString();
				this.spr80GGC_Sheet1.Cells[this.i, 6].Text = dataTable.Rows[this.i]["IFSCCode"].ToString();
				this.i++;
			}
			// Called with null sender and arguments after loading, even when the query returned no
			// rows.
			this.spr80GGC_Change(null, null);
			TPITRMod1.strsql = "select * from Details80IAC where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + SqlText(TPITRMod1.strAY) + "'";
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			// Unlike the 80GGC block, the 80IAC and 80LA blocks skip the loop on an empty result
			// and count rows with short values.
			if (dataTable.Rows.Count > 0)
			{
				short lastIacRow = (short)(dataTable.Rows.Count - 1);
				short iacRow = 0;
				while ((iacRow <= lastIacRow))
				{
					if (iacRow >= this.sprSch80IAC_Sheet1.RowCount - 1)
					{
						this.sprSch80IAC_Sheet1.RowCount++;
					}
					this.sprSch80IAC_Sheet1.Cells[(int)iacRow, 0].Text = dataTable.Rows[(int)iacRow]["DateIncorporation"].ToString();
					this.sprSch80IAC_Sheet1.Cells[(int)iacRow, 1].Text = dataTable.Rows[(int)iacRow]["NatureofBuss"].ToString();
					this.sprSch80IAC_Sheet1.Cells[(int)iacRow, 2].Text = dataTable.Rows[(int)iacRow]["CertificateNo"].ToString();
					this.sprSch80IAC_Sheet1.Cells[(int)iacRow, 3].Text = dataTable.Rows[(int)iacRow]["FirstAY"].ToString();
					this.sprSch80IAC_Sheet1.Cells[(int)iacRow, 4].Text = dataTable.Rows[(int)iacRow]["DeductionAmt"].ToString();
					
                    iacRow += (short)(1);
				}
			}
			TPITRMod1.strsql = string.Concat(new string[]
			{
				"select * from Details80LA where AssesseeNo='",
				TPITRMod1.intAssesseeNo.ToString(),
				"' and AY='",
				SqlText(TPITRMod1.strAY),
				"'"
			});
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			if (dataTable.Rows.Count > 0)
			{
				short lastLaRow = (short)(dataTable.Rows.Count - 1);
				short laRow = 0;
				while ((laRow <= lastLaRow))
				{
					if (laRow >= this.sprsch80LA_Sheet1.RowCount - 1)
					{
						this.sprsch80LA_Sheet1.RowCount++;
					}
					this.sprsch80LA_Sheet1.Cells[(int)laRow, 0].Text = dataTable.Rows[(int)laRow]["SubSecDedClmd"].ToString();
					this.sprsch80LA_Sheet1.Cells[(int)laRow, 1].Text = dataTable.Rows[(int)laRow]["Typeofentity"].ToString();
					this.sprsch80LA_Sheet1.Cells[(int)laRow, 2].Text = dataTable.Rows[(int)laRow]["TypeofIncome"].ToString();
					this.sprsch80LA_Sheet1.Cells[(int)laRow, 3].Text = dataTable.Rows[(int)laRow]["AuthoReigistration"].ToString();
					this.sprsch80LA_Sheet1.Cells[(int)laRow, 4].Text = dataTable.Rows[(int)laRow]["DateofRegist"].ToString();
					this.sprsch80LA_Sheet1.Cells[(int)laRow, 5].Text = dataTable.Rows[(int)laRow]["RegistrationNo"].ToString();
					this.sprsch80LA_Sheet1.Cells[(int)laRow, 6].Text = dataTable.Rows[(int)laRow]["FirstAY"].ToString();
					this.sprsch80LA_Sheet1.Cells[(int)laRow, 7].Text = dataTable.Rows[(int)laRow]["DeductionAmt"].ToString();
		
                    laRow += (short)(1);
				}
			}
			// Only the 80LA handler runs here; the 80IAC grid gets no change call after loading.
			this.sprsch80LA_Change(null, null);
            // Disposes only the 80LA result; the earlier tables were replaced by reassignment and
            // are not disposed here.
            dataTable.Dispose();
        }
    }
}
