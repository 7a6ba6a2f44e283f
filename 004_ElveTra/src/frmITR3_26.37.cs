/*
 * Reads the saved loan-interest rows and the return due date for the current assessee and
 * assessment year into a grid and a combo box. Each read builds its SQL in the shared
 * TPITRMod1.strsql and runs it through Connect.GetTable. The year text is escaped for whichever
 * database engine TPITRMod1.blnIsMySql selects. Two grids grow when entered and shrink when left,
 * and saving is routed to a MySQL or SQL Server routine by that same flag.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using OpenQA.Selenium.Support.UI;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System.Data.SqlClient;

namespace ElveTra
{
	public partial class frmITR3_26 : Form
	{
		private void FillHPInterestonBorrowedcapital()
		{
			// AssesseeNo is joined in unquoted as a number, while AY is quoted and escaped.
			TPITRMod1.strsql = "Select * From HPIntBorrowCap WHERE  AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + EscapeSqlText(TPITRMod1.strAY) + "'";
			DataTable table = Connect.GetTable(TPITRMod1.strsql);
			bool hasRows = table.Rows.Count > 0;
			if (hasRows)
			{
				// The checked cast to short throws OverflowException if the table has more than
				// 32,768 rows.
				short lastRow = checked((short)(table.Rows.Count - 1));
				short row = 0;
				while (row <= lastRow)
				{
					int rowIndex = (int)row;
					int rowCount = this.sprHPInterest_Sheet1.RowCount;
					bool needsRow = rowIndex >= rowCount;
					// The grid only grows, one row at a time, and any rows beyond the data keep
					// their old contents.
					if (needsRow)
					{
						SheetView sprHPInterest_Sheet = this.sprHPInterest_Sheet1;
						SheetView sheetView = sprHPInterest_Sheet;
						int rowCount2 = sheetView.RowCount;
						sheetView.RowCount = checked(rowCount2 + 1);
					}
					this.sprHPInterest_Sheet1.Cells[(int)row, 0].Text = table.Rows[(int)row]["HPNo"].ToString();
					this.sprHPInterest_Sheet1.Cells[(int)row, 1].Text = table.Rows[(int)row]["InterestFrom"].ToString();
					this.sprHPInterest_Sheet1.Cells[(int)row, 2].Text = table.Rows[(int)row]["BankName"].ToString();
					this.sprHPInterest_Sheet1.Cells[(int)row, 3].Text = table.Rows[(int)row]["LoanACNo"].ToString();
					// The sanction date is copied only when it parses as a date; otherwise the
					// cell keeps its previous text.
					bool hasSanctionDate = Information.IsDate(table.Rows[(int)row]["LoanSanctionDate"].ToString());
					if (hasSanctionDate)
					{
						this.sprHPInterest_Sheet1.Cells[(int)row, 4].Text = table.Rows[(int)row]["LoanSanctionDate"].ToString();
					}
					// Val reads only the leading number, so "12,500" becomes 12 and non-numeric
					// text becomes 0.
					this.sprHPInterest_Sheet1.Cells[(int)row, 5].Text = Conversions.ToString(Conversion.Val(table.Rows[(int)row]["LoanTotAmt"].ToString()));
					this.sprHPInterest_Sheet1.Cells[(int)row, 6].Text = Conversions.ToString(Conversion.Val(table.Rows[(int)row]["LoanOutStandingAmt"].ToString()));
					this.sprHPInterest_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(table.Rows[(int)row]["IntAmt"].ToString()));
					row = checked((short)(row + 1));
				}
			}
			// The change handler is called even when no rows loaded, so dependent values are
			// recomputed after every fill.
			this.sprHPInterest_Change(null, null);
		}

		private void FillITRDueDate()
		{
			TPITRMod1.strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + EscapeSqlText(TPITRMod1.strAY) + "' ;";
			DataTable table = Connect.GetTable(TPITRMod1.strsql);
			// The row-count test runs first so an empty table is never indexed, and only the first
			// row is used.
			bool hasDueDate = table.Rows.Count >= 1 && Information.IsDate(table.Rows[0]["DueDate"].ToString());
			if (hasDueDate)
			{
				this.cboITRDueDate.Text = table.Rows[0]["DueDate"].ToString();
			}
		}

		private void sprBusinessActivity_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = this.sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text;
			bool hasSeparator = text.Contains("|");
			if (hasSeparator)
			{
				// For "A | B | C", column 0 gets "C" and column 1 gets "B"; the text needs at
				// least three parts.
				this.sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "|", -1, CompareMethod.Binary)[2]);
				this.sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "|", -1, CompareMethod.Binary)[1]);
			}
		}

		private void spr80GGA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(this.spr80GGA);
		}

		private void spr80GGA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(this.spr80GGA);
		}

		private void sprDeduction_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(this.sprDeduction);
		}

		private void sprDeduction_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(this.sprDeduction);
		}

		private static string EscapeSqlText(string value)
		{
			if (value == null)
			{
				return string.Empty;
			}
			// A null value gives an empty string; SQL Server text has each single quote doubled.
			return TPITRMod1.blnIsMySql ? MySqlHelper.EscapeString(value) : value.Replace("'", "''");
		}

		private void SaveITRDetails(string strSave)
		{
			bool isSqlServer = !TPITRMod1.blnIsMySql;
			if (isSqlServer)
			{
				SaveITRDetailsSQL();
			}
			else
			{
				SaveITRDetailsMySQL();
			}
		}
	}
}
