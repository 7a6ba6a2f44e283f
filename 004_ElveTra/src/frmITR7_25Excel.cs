/*
 * Loads the DataTables that back the ITR-7 detail schedules for the current assessee and
 * assessment year. It either reads previously saved rows from IT_TablePrint, or gives each
 * schedule its own copy of the result of one template query. It reads the shared state in
 * TPITRMod1 (assessee number and AY) and overwrites that module's strsql field with each query
 * text. Results land in the form's dt* fields, so code that fills grids or exports from those
 * fields depends on this method having run first. SQL text is built here, Connect.GetTable runs
 * it, and the returned table is stored in a field.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {

        /// <summary>
        /// strMode chooses the source. Only the exact, case-sensitive value "Saved" reloads stored
        /// rows for each schedule; any other value, including null or an empty string, falls to the
        /// default branch. Every field is reassigned rather than merged, so unsaved changes held in
        /// the previous tables are discarded.
        /// </summary>
        private void FillITRDetails(string strMode)
        {
            // A null AY is treated as an empty string. Backslashes and single quotes are then
            // doubled so the value can sit inside the quoted AY literal: for example, A'B is
            // embedded as A''B, and A\B as A\\B.
            string strAYValue = (TPITRMod1.strAY ?? "").Replace("\\", "\\\\").Replace("'", "''");
            switch (strMode)
            {
                // The saved branch makes one GetTable round-trip per schedule, in order. If any
                // call throws, the fields assigned after it keep whatever tables they held before
                // this call.
                case "Saved":
                    // Each query selects every IT_TablePrint row for this assessee, AY and ITRType
                    // whose Description matches one schedule's key, so the Description string is
                    // what ties stored rows to a particular field. intAssesseeNo is concatenated
                    // without quotes. strsql is overwritten at every step, so after the branch it
                    // holds only the last query issued.
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='ER_Expenses'";
                    dtER_Expenses = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='ER_OthInc'";
                    dtER_OthInc = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='EC_CapitalExp'";
                    dtEC_CapitalExp = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='EC_OthInc'";
                    dtEC_OthInc = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='AI_OthInc'";
                    dtAI_OthInc = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='BS_OthRes'";
                    dtBS_OthRes = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-3' and Description='STCG_DeemedCG'";
                    dtSTCG_DeemedCG = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='STCG_6FDed'";
                    dtSTCG_6FDed = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='STCG_2a'";
                    dtSTCG_2a = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='STCG_LandDed'";
                    dtSTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='STCG_Land'";
                    dtSTCG_Land = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='STCG_2a'";
                    dtSTCG_2a = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='LTCG_2dDed'";
                    dtLTCG_2dDed = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='LTCG_2a'";
                    dtLTCG_2a = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='LTCG_Improve'";
                    dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='LTCG_10dDed'";
                    dtLTCG_10dDed = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='LTCG_DeemedInc'";
                    dtLTCG_DeemedInc = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='LTCG_Land'";
                    dtLTCG_Land = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='LTCG_LandDed'";
                    dtLTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='BP_Exempt'";
                    dtBP_Exempt = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='BP_Exempt'";
                    dtBP_Expendebited = Connect.GetTable(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYValue + "' and ITRType='ITR-7' and Description='BP_Exempt'";
                    dtBP_IncCredited = Connect.GetTable(TPITRMod1.strsql);
                    break;

                default:
                    // The default branch runs a single query for AssesseeNo '-1', the current AY
                    // and ITR-7, with no Description filter. Whatever it returns, including its
                    // columns and any matching rows, becomes the starting content for every
                    // schedule.
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + strAYValue + "' and ITRType='ITR-7'";
                    dtER_Expenses = Connect.GetTable(TPITRMod1.strsql);
                    // DataTable.Copy duplicates both schema and rows, so each field gets its own
                    // independent table. Adding or editing rows in one schedule does not show up
                    // in another, and dtER_Expenses itself keeps the original query result.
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
                    // The BP tables are reset from the same template as the others, so they share
                    // its column layout and initial rows.
                    dtBP_IncCredited = dtER_Expenses.Copy();
                    dtBP_Exempt = dtER_Expenses.Copy();
                    dtBP_Expendebited = dtER_Expenses.Copy();
                    break;
            }
        }
    }
}
