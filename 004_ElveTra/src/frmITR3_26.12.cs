/*
 * Fills this form's DataTable fields, one per return section, from the IT_TablePrint table for the
 * ITR-3 return of the current assessee and assessment year, both read from TPITRMod1. In "Saved"
 * mode each section's table holds the rows stored under its own Description value. In any other
 * mode every table starts from one shared query, and each field gets its own copy of that result.
 * Every query text passes through TPITRMod1.strsql before it goes to Connect.GetTable, so that
 * static field holds the last query issued.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3_26 : Form
	{
		/// <summary>
		/// Prepares a value for use inside a single-quoted SQL literal by doubling backslashes and
		/// single quotes, for example O'Brien becomes O''Brien and a\b becomes a\\b.
		/// </summary>
		private static string SqlEscape(string value)
		{
			// Backslashes are replaced first so the quotes added by the second Replace are not
			// escaped again; a null input returns null, which then concatenates into the query as
			// an empty string.
			return value == null ? null : value.Replace("\\", "\\\\").Replace("'", "''");
		}

		/// <summary>
		/// Sets every section table field at once, so the form's other code can read all of them
		/// after a single call whichever branch runs.
		/// </summary>
		private void FillITRDetails(string strMode)
		{
			// The match is exact and case-sensitive: only the string "Saved" loads stored rows,
			// while any other value, null included, takes the default branch.
			switch (strMode)
			{
				case "Saved":
					{
						// Each query differs only in its Description literal, which selects the
						// rows for one section; AssesseeNo is concatenated unquoted as a number,
						// while AY is quoted and escaped.
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='Sal_89A'";
						// Each result is assigned straight to its field, so a section with no
						// stored rows gets whatever GetTable returns for an empty result.
						dtSal_89A = Connect.GetTable(TPITRMod1.strsql);

						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='LTCG_2dDed'";
						dtLTCG_2dDed = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='LTCG_2a'";
						dtLTCG_2a = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='LTCG_Improve'";
						dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='LTCG_10dDed'";
						dtLTCG_10dDed = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='LTCG_DeemedInc'";
						dtLTCG_DeemedInc = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='LTCG_Land'";
						dtLTCG_Land = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='LTCG_LandDed'";
						dtLTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);

						// The short-term capital gain sections use the same query pattern with
						// STCG_ Description keys.
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='STCG_DeemedCG'";
						dtSTCG_DeemedCG = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='STCG_6FDed'";
						dtSTCG_6FDed = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='STCG_2a'";
						dtSTCG_2a = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='STCG_LandDed'";
						dtSTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='STCG_Land'";
						dtSTCG_Land = Connect.GetTable(TPITRMod1.strsql);

						// The profit and loss sections follow, keyed by PL_ Description values.
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='PL_TR_OOR'";
						dtPL_TR_OOR = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='PL_TR_ODE'";
						dtPL_TR_ODE = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='PL_AOI'";
						dtPL_AOI = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='PL_OthEx'";
						dtPL_OthEx = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='PL_BadD'";
						dtPL_BadD = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='PL_OthBadD'";
						dtPL_OthBadD = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='PL_44AE'";
						dtPL_44AE = Connect.GetTable(TPITRMod1.strsql);

						// Two business or profession sections are loaded here under BP_ keys.
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='BP_Exempt'";
						dtBP_Exempt = Connect.GetTable(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='BP_IncCredited'";
						dtBP_IncCredited = Connect.GetTable(TPITRMod1.strsql);

						// The ESOP section is the last table loaded before the switch exits.
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3' and Description='ESOP'";
						dtESOP = Connect.GetTable(TPITRMod1.strsql);
						break;
					}

				// Used for new or unsaved returns, so the section tables take the IT_TablePrint
				// column layout and start from one shared query result.
				default:
					{
						// Filters on AssesseeNo '-1' with the current AY and ITR-3 but no
						// Description, so the same result serves every section.
						TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + SqlEscape(TPITRMod1.strAY) + "' and ITRType='ITR-3'";
						dtLTCG_2dDed = Connect.GetTable(TPITRMod1.strsql);
						// DataTable.Copy duplicates both schema and rows, so each section gets an
						// independent table and editing one leaves the others unchanged;
						// dtLTCG_2dDed keeps the original object.
						dtLTCG_10dDed = dtLTCG_2dDed.Copy();
						dtLTCG_Improve = dtLTCG_2dDed.Copy();
						dtLTCG_DeemedInc = dtLTCG_2dDed.Copy();
						dtLTCG_Land = dtLTCG_2dDed.Copy();
						dtLTCG_LandDed = dtLTCG_2dDed.Copy();
						dtLTCG_2a = dtLTCG_2dDed.Copy();

						dtSTCG_DeemedCG = dtLTCG_2dDed.Copy();
						dtSTCG_6FDed = dtLTCG_2dDed.Copy();
						dtSTCG_LandDed = dtLTCG_2dDed.Copy();
						dtSTCG_Land = dtLTCG_2dDed.Copy();
						dtSTCG_2a = dtLTCG_2dDed.Copy();

						dtPL_TR_OOR = dtLTCG_2dDed.Copy();
						dtPL_TR_ODE = dtLTCG_2dDed.Copy();
						dtPL_AOI = dtLTCG_2dDed.Copy();
						dtPL_OthEx = dtLTCG_2dDed.Copy();
						dtPL_BadD = dtLTCG_2dDed.Copy();
						dtPL_OthBadD = dtLTCG_2dDed.Copy();
						dtPL_44AE = dtLTCG_2dDed.Copy();

						dtBP_Exempt = dtLTCG_2dDed.Copy();
						dtBP_IncCredited = dtLTCG_2dDed.Copy();

						// dtSal_89A is copied here although the "Saved" branch loads it first;
						// order does not matter as long as dtLTCG_2dDed is fetched before any
						// copy.
						dtSal_89A = dtLTCG_2dDed.Copy();

						dtESOP = dtLTCG_2dDed.Copy();
						break;
					}
			}
		}
	}
}
