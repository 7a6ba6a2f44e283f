/*
 * Loads the current assessee's InterestDetails row for the selected assessment year and copies its
 * values into the return form's controls. It also converts a displayed status label into an
 * uppercase status code. Both loaders build their query into the shared TPITRMod1.strsql field, so
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY must be set before either is called.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5U_24 : Form
	{
		private void FillITRDueDate()
		{
			DataTable dataTable;

			// Single quotes in the year are doubled so the value stays inside the SQL literal; the
			// assessee number is concatenated unquoted.
			TPITRMod1.strsql = "Select * FROM InterestDetails " + "WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + 
			                   " AND AY = '" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "' ;";
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			// Only the first row is read; with no row or an unparseable DueDate the combo keeps
			// whatever text it already had.
			if (dataTable.Rows.Count >= 1 && Information.IsDate(dataTable.Rows[0]["DueDate"].ToString()))
			{
				// A stored due date of 15/11/2024 is shown as 31/10/2024; any other valid date is
				// shown exactly as stored.
				if (DateTime.Compare(Conversions.ToDate(dataTable.Rows[0]["DueDate"].ToString()), Conversions.ToDate("15/11/2024")) == 0)
				{
					cboITRDueDate.Text = "31/10/2024";
				}
				else
				{
					cboITRDueDate.Text = dataTable.Rows[0]["DueDate"].ToString();
				}
			}
		}

		/// <summary>
		/// Matching is exact and case-sensitive, so a label missing from this list, or differing
		/// only in case or spacing, returns null.
		/// </summary>
		private string PANStatus(string strPANStatus)
		{
			string result;
			switch (strPANStatus)
			{
				case "Individual":
					result = "INDIVIDUAL";
					break;
				case "Individual Working Partner(as per expl.4 to sec.40(b))":
					result = "IND_WORKING";
					break;
				case "Individual_Retired":
					result = "IND_RETIRED";
					break;
				case "HUF":
					result = "HUF";
					break;
				case "Firm":
					result = "FIRM";
					break;
				case "Limited Liability Firm":
					result = "LLP";
					break;
				case "AOP_BOI":
					result = "AOP_BOI";
					break;
				case "Trust":
					result = "TRUST";
					break;
				case "Artificial Juridical Person":
					result = "ANY_OTHER_AJP";
					break;
				case "Domestic_Company":
					result = "DOMESTIC_COMPANY";
					break;
				case "Foreign_Company":
					result = "FOREIGN_COMPANY";
					break;
				case "Co-operative Society":
					result = "CO_OPERATIVE_SOCIETY";
					break;
				case "Local_Authority":
					result = "LOCAL_AUTHORITY";
					break;
				default:
					Strings.UCase(strPANStatus);
					result = null;
					break;
			}
			return result;
		}

		private void FillInterestDetails()
		{
			DataTable dataTable = new DataTable();

			TPITRMod1.strsql = "Select * FROM InterestDetails " + "WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + 
			                   " AND AY = '" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "' ;";
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			if (dataTable.Rows.Count > 0)
			{
				// Val reads the leading number, so a flag of "1" picks the user-entered amount,
				// while an empty or non-numeric flag gives 0 and picks the system amount; 234B,
				// 234C and 234F follow the same rule.
				if (Conversion.Val(dataTable.Rows[0]["Int234ATic"].ToString()) >= 1.0)
				{
					txtInt234A.Text = dataTable.Rows[0]["Int234AUser"].ToString();
				}
				else
				{
					txtInt234A.Text = dataTable.Rows[0]["Int234ASystem"].ToString();
				}
				if (Conversion.Val(dataTable.Rows[0]["Int234BTic"].ToString()) >= 1.0)
				{
					txtInt234B.Text = dataTable.Rows[0]["Int234BUser"].ToString();
				}
				else
				{
					txtInt234B.Text = dataTable.Rows[0]["Int234BSystem"].ToString();
				}
				if (Conversion.Val(dataTable.Rows[0]["Int234CTic"].ToString()) >= 1.0)
				{
					txtInt234C.Text = dataTable.Rows[0]["Int234CUser"].ToString();
				}
				else
				{
					txtInt234C.Text = dataTable.Rows[0]["Int234CSystem"].ToString();
				}
				if (Conversion.Val(dataTable.Rows[0]["Int234FTic"].ToString()) >= 1.0)
				{
					txtInt234F.Text = dataTable.Rows[0]["Int234FUser"].ToString();
				}
				else
				{
					txtInt234F.Text = dataTable.Rows[0]["Int234FSystem"].ToString();
				}
				string text = dataTable.Rows[0]["DueDate"].ToString();
				string text2 = dataTable.Rows[0]["ReturnFileOn"].ToString();
				// The non-short-circuit & evaluates all three tests. When the return is Original
				// and both dates parse, either comparison outcome selects return code index 10.
				if (Operators.CompareString(cboReturnType.Text, "Original", TextCompare: false) == 0 & Information.IsDate(text) & Information.IsDate(text2))
				{
					if (DateTime.Compare(Conversions.ToDate(text), Conversions.ToDate(text2)) >= 0)
					{
						cboReturnCode.SelectedIndex = 10;
					}
					else
					{
						cboReturnCode.SelectedIndex = 10;
					}
				}
			}
		}
	}
}
