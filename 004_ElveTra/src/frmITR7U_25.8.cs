/*
 * Loads the grid data for one ITR-7 return into per-section DataTable fields of the form. The data
 * comes either from rows saved in IT_TablePrint or from fresh tables for a new entry. The assessee
 * number and assessment year are read from shared TPITRMod1 state, so both must be set before
 * FillITRDetails runs. Each saved section is fetched by its own query keyed on a Description tag
 * and kept in its own field for the rest of the form.
 */
using Microsoft.VisualBasic;
using System.Data;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR7U_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// strMode picks the source: only the exact, case-sensitive string "Saved" reads stored
		/// rows, and any other value, null included, falls to the default branch.
		/// </summary>
		private void FillITRDetails(string strMode)
		{
			// A null year becomes an empty string before escaping, and MySqlHelper.EscapeString
			// escapes quote and backslash characters so the year can sit inside the single-quoted
			// AY literal of every query below.
			string strAYSql = MySql.Data.MySqlClient.MySqlHelper.EscapeString(TPITRMod1.strAY ?? "");
			switch (strMode)
			{
				// Each step builds its query in TPITRMod1.strsql and then hands it to
				// Connect.GetTable; because that field is shared and overwritten each time, after
				// this branch it holds only the last query built.
				case "Saved":
					// The Description tag, such as ER_Expenses, is what separates one section's
					// saved rows from another's inside the single IT_TablePrint table, so adding a
					// section means a new tag, query and field.
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='ER_Expenses'";
					// The field is replaced by the returned table, so any table it held before is
					// dropped rather than merged.
					dtER_Expenses = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='ER_OthInc'";
					dtER_OthInc = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='EC_CapitalExp'";
					dtEC_CapitalExp = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='EC_OthInc'";
					dtEC_OthInc = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='AI_OthInc'";
					dtAI_OthInc = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='BS_OthRes'";
					dtBS_OthRes = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='STCG_DeemedCG'";
					dtSTCG_DeemedCG = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='STCG_6FDed'";
					dtSTCG_6FDed = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='STCG_2a'";
					dtSTCG_2a = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='STCG_LandDed'";
					dtSTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='STCG_Land'";
					dtSTCG_Land = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='STCG_2a'";
					dtSTCG_2a = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='LTCG_2dDed'";
					dtLTCG_2dDed = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='LTCG_2a'";
					dtLTCG_2a = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='LTCG_Improve'";
					dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='LTCG_10dDed'";
					dtLTCG_10dDed = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='LTCG_DeemedInc'";
					dtLTCG_DeemedInc = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='LTCG_Land'";
					dtLTCG_Land = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='LTCG_LandDed'";
					dtLTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='BP_Exempt'";
					dtBP_Exempt = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='BP_Exempt'";
					dtBP_Expendebited = Connect.GetTable(TPITRMod1.strsql);
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-7' and Description='BP_Exempt'";
					dtBP_IncCredited = Connect.GetTable(TPITRMod1.strsql);
					break;
				// For any mode other than Saved, one read yields a table with the IT_TablePrint
				// columns, and that table then seeds every section field.
				default:
					// The assessee filter is the quoted value -1 rather than the current assessee,
					// so the rows returned are not the current assessee's; only the year and
					// return type come from the current context.
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + strAYSql + "' and ITRType='ITR-7'";
					dtER_Expenses = Connect.GetTable(TPITRMod1.strsql);
					// DataTable.Copy copies both columns and rows, so each section gets an
					// independent table: rows added to one section's table do not appear in any
					// other, and dtER_Expenses stays the source for all copies.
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
