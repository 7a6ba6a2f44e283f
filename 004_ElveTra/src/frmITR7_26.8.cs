/*
 * Loads the ITR-7 detail tables for the current assessee and assessment year from IT_TablePrint
 * into the form's DataTable fields. FillITRDetails reads the assessee number and year from
 * TPITRMod1, builds each query in the shared TPITRMod1.strsql, and passes it to Connect.GetTable.
 * EscapeSqlLiteral is applied to the year text before it is spliced into the SQL. In "Saved" mode
 * each table gets its own query, filtered by a Description key, while every other mode fills all
 * tables from one query result through DataTable.Copy. TPITRMod1.strAY and intAssesseeNo must be
 * set before the call.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR7_26 : Form
	{

		/// <summary>
		/// Makes a string usable inside a single-quoted SQL literal by doubling each backslash and
		/// each single quote. A null input returns an empty string, so no null reaches the query
		/// text. Example: the input a'b\c becomes a''b\\c.
		/// </summary>
		private static string EscapeSqlLiteral(string strValue)
		{
			if (strValue == null)
			{
				return "";
			}
			return strValue.Replace("\\", "\\\\").Replace("'", "''");
		}

		/// <summary>
		/// Assigns every detail DataTable field according to strMode. Only the exact,
		/// case-sensitive value "Saved" reads stored rows per section, and null or any other text
		/// takes the default branch. Each query overwrites TPITRMod1.strsql, so after the call that
		/// field holds the last query built.
		/// </summary>
		private void FillITRDetails(string strMode)
		{
			// The year is escaped once and reused in every query below. The assessee number is
			// numeric and is inserted unquoted through ToString.
			string strAY = EscapeSqlLiteral(TPITRMod1.strAY);
			// Maps a null mode to an empty string, which matches no case and so falls to the
			// default branch.
			switch (strMode ?? "")
			{
				case "Saved":
					{
						// Each query selects the rows for this assessee, year and return type
						// whose Description names one section of the return. The returned table
						// replaces whatever the field held before.
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='ER_Expenses'";
						dtER_Expenses = Connect.GetTable(TPITRMod1.strsql);

						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='ER_OthInc'";
						dtER_OthInc = Connect.GetTable(TPITRMod1.strsql);

						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='EC_CapitalExp'";
						dtEC_CapitalExp = Connect.GetTable(TPITRMod1.strsql);

						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='EC_OthInc'";
						dtEC_OthInc = Connect.GetTable(TPITRMod1.strsql);

						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='AI_OthInc'";
						dtAI_OthInc = Connect.GetTable(TPITRMod1.strsql);

						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='BS_OthRes'";
						dtBS_OthRes = Connect.GetTable(TPITRMod1.strsql);


						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='STCG_DeemedCG'";
						dtSTCG_DeemedCG = Connect.GetTable(TPITRMod1.strsql);

						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='STCG_6FDed'";
						dtSTCG_6FDed = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='STCG_2a'";
						dtSTCG_2a = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='STCG_LandDed'";
						dtSTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='STCG_Land'";
						dtSTCG_Land = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='STCG_2a'";
						dtSTCG_2a = Connect.GetTable(TPITRMod1.strsql);

						// The long-term capital gains tables follow the same pattern, with one
						// Description key per table; for example, the key LTCG_Land fills
						// dtLTCG_Land.
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='LTCG_2dDed'";
						dtLTCG_2dDed = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='LTCG_2a'";
						dtLTCG_2a = Connect.GetTable(TPITRMod1.strsql);

						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='LTCG_Improve'";
						dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='LTCG_10dDed'";
						dtLTCG_10dDed = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='LTCG_DeemedInc'";
						dtLTCG_DeemedInc = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='LTCG_Land'";
						dtLTCG_Land = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='LTCG_LandDed'";
						dtLTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);


						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='BP_Exempt'";
						dtBP_Exempt = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='BP_Exempt'";
						dtBP_Expendebited = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAY + "' and ITRType='ITR-7' and Description='BP_Exempt'";
						dtBP_IncCredited = Connect.GetTable(TPITRMod1.strsql);
					}
					break;
				default:
					{
						// Filters on AssesseeNo '-1' instead of the current assessee's number, so
						// the result does not depend on which assessee is loaded. Each field then
						// receives its own DataTable.Copy of that result, which duplicates both
						// the column structure and any returned rows.
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + strAY + "' and ITRType='ITR-7'";
						dtER_Expenses = Connect.GetTable(TPITRMod1.strsql);
						// Separate copies mean that rows later added to or removed from one table
						// do not appear in the others, even though all of them start from the same
						// query result.
						dtER_OthInc = dtER_Expenses.Copy();
						dtEC_CapitalExp = dtER_Expenses.Copy();
						dtEC_OthInc = dtER_Expenses.Copy();
						dtAI_OthInc = dtER_Expenses.Copy();
						dtBS_OthRes = dtER_Expenses.Copy();
						dtSTCG_DeemedCG = dtER_Expenses.Copy();
						dtSTCG_6FDed = dtER_Expenses.Copy();
						dtSTCG_LandDed = dtER_Expenses.Copy();
						dtSTCG_Land = dtER_Expenses.Copy();
						dtSTCG_2a = dtER_Expenses.Copy();
						dtBP_Exempt = dtER_Expenses.Copy();
						dtLTCG_10dDed = dtER_Expenses.Copy();
						dtLTCG_LandDed = dtER_Expenses.Copy();
						dtLTCG_Land = dtER_Expenses.Copy();
						dtLTCG_DeemedInc = dtER_Expenses.Copy();
						dtLTCG_Improve = dtER_Expenses.Copy();
						dtLTCG_2dDed = dtER_Expenses.Copy();
						dtLTCG_2a = dtER_Expenses.Copy();
						dtBP_IncCredited = dtER_Expenses.Copy();
						dtBP_Exempt = dtER_Expenses.Copy();
						dtBP_Expendebited = dtER_Expenses.Copy();
						break;
					}
			}
		}
	}
}
