/*
 * Loads saved rows for the current assessee and assessment year into a spread grid and a due-date
 * combo box, splits a picked combo entry across two cells, enlarges and shrinks two grids as focus
 * enters and leaves, and sends saving to one of two routines by a database flag. The loaders read
 * the shared TPITRMod1 values strAY and intAssesseeNo, and each overwrites TPITRMod1.strsql with
 * its own query.
 */
using System;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;


using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
namespace ElveTra
{
	public partial class frmITR3_25 : Form
	{

		private void FillHPInterestonBorrowedcapital()
		{
			// Single quotes in the year are doubled so the quoted literal stays intact; the
			// assessee number is numeric and goes in unquoted.
			TPITRMod1.strsql = "Select * From HPIntBorrowCap WHERE  AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			DataTable dtHPIBC = Connect.GetTable(TPITRMod1.strsql);

			if (dtHPIBC.Rows.Count > 0)
			{
				// The checked cast throws OverflowException if the table holds more than 32767
				// rows.
				short LoopChange = checked((short)dtHPIBC.Rows.Count);
				for (double num = 0; num <= (LoopChange - 1); num = checked(num + 1.0))
				{
					// The grid grows one row at a time only when it has fewer rows than the table,
					// and grid rows past the table's count keep their old text.
					if ((long)num >= sprHPInterest_Sheet1.RowCount)
						sprHPInterest_Sheet1.RowCount = checked(sprHPInterest_Sheet1.RowCount + 1);

					sprHPInterest_Sheet1.Cells[Conversions.ToInteger(num), 0].Text = dtHPIBC.Rows[Conversions.ToInteger(num)]["HPNo"].ToString();
					sprHPInterest_Sheet1.Cells[Conversions.ToInteger(num), 1].Text = dtHPIBC.Rows[Conversions.ToInteger(num)]["InterestFrom"].ToString();
					sprHPInterest_Sheet1.Cells[Conversions.ToInteger(num), 2].Text = dtHPIBC.Rows[Conversions.ToInteger(num)]["BankName"].ToString();
					sprHPInterest_Sheet1.Cells[Conversions.ToInteger(num), 3].Text = dtHPIBC.Rows[Conversions.ToInteger(num)]["LoanACNo"].ToString();
					// The sanction date is copied only when it parses as a date; otherwise the
					// cell keeps its previous text.
					if (Information.IsDate(dtHPIBC.Rows[Conversions.ToInteger(num)]["LoanSanctionDate"].ToString()) == true)
					{
						sprHPInterest_Sheet1.Cells[Conversions.ToInteger(num), 4].Text = dtHPIBC.Rows[Conversions.ToInteger(num)]["LoanSanctionDate"].ToString();
					}

					// Val reads only the leading number, so "1500abc" shows as "1500", and an
					// empty or non-numeric value shows as "0".
					sprHPInterest_Sheet1.Cells[Conversions.ToInteger(num), 5].Text = Conversions.ToString(Conversion.Val(dtHPIBC.Rows[Conversions.ToInteger(num)]["LoanTotAmt"].ToString()));
					sprHPInterest_Sheet1.Cells[Conversions.ToInteger(num), 6].Text = Conversions.ToString(Conversion.Val(dtHPIBC.Rows[Conversions.ToInteger(num)]["LoanOutStandingAmt"].ToString()));
					sprHPInterest_Sheet1.Cells[Conversions.ToInteger(num), 7].Text = Conversions.ToString(Conversion.Val(dtHPIBC.Rows[Conversions.ToInteger(num)]["IntAmt"].ToString()));



				}



			}
			// The grid's change handler runs with null arguments after every load, even when no
			// rows were found.
			sprHPInterest_Change(null, null);

		}


		private void FillITRDueDate()
		{
			TPITRMod1.strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' ;";
			DataTable dt = Connect.GetTable(TPITRMod1.strsql);
			if (dt.Rows.Count >= 1)
			{
				if (Information.IsDate(dt.Rows[0]["DueDate"].ToString()) == true)
				{
					// Two particular stored due dates are shown as different dates, and any other
					// valid date is shown as stored.
					if (DateTime.Compare(Conversions.ToDate(dt.Rows[0]["DueDate"].ToString()), Conversions.ToDate("16/09/2025")) == 0)
					{
						cboITRDueDate.Text = "31/07/2025";
					}
					else if (DateTime.Compare(Conversions.ToDate(dt.Rows[0]["DueDate"].ToString()), Conversions.ToDate("10/12/2025")) == 0)
					{
						cboITRDueDate.Text = "31/10/2025";
					}
					else
					{
						cboITRDueDate.Text = dt.Rows[0]["DueDate"].ToString();
					}

				}
			}

		}

		private void sprBusinessActivity_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string startText = sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text;

			if (startText.Contains("|"))
			{
				// The entry must have at least three pipe-separated parts, or indexing throws; "A
				// | B | C" puts "C" in column 0 and "B" in column 1.
				sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(startText, "|")[2]);
				sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(startText, "|")[1]);

			}
		}

		private void spr80GGA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(spr80GGA);
		}

		private void spr80GGA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(spr80GGA);
		}
		private void sprDeduction_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprDeduction);
		}

		private void sprDeduction_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprDeduction);
		}

		private void SaveITRDetails(string strSave)
		{
			// When the flag is false the SQL routine runs and returns early, so the MySQL routine
			// runs only when the flag is true.
			if (TPITRMod1.blnIsMySql == false)
			{
				SaveITRDetailsSQL();
				return;
			}

			SaveITRDetailsMySQL();
		}


	}
}
